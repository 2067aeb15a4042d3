''' <summary>
''' Decides at startup whether pro features stay on, using values kept through GetSetting and
''' SaveSetting in the app's "Class" section. intialload reads the stored expiry marker, key, status
''' and dates, then enables pro features. It then either accepts the machine through NPCCuser or
''' sorts the install into first run, trial, reminder or licensed, and writes defaults on first run.
''' Stored strings pass through EnCrypt and DeCrypt, which run the same positional XOR against the
''' EncriptWithString constant. The shared fields UseStatus, InstDate and Freeversion carry the
''' outcome to CheckInstDate, CheckKey and FormM's label.
''' </summary>
Module Licencing
    Public InstDate As DateTime = Today
    ''' <summary>
    ''' It is also overwritten with the decrypted "Free" setting, so it can hold values such as
    ''' "Yes" that match no Select case in intialload.
    ''' </summary>
    Public UseStatus As String = ""
    Public App As String
    Public TrialStatus As String
    Public EncriptWithStringVal As String
    Private PackExDt As String
    Private DefdateVal As String
    Public TrialShown As Boolean
    Public TillNowProcessed As Long
    Public Freeversion As Boolean
    Private CompName As String
    ''' <summary>
    ''' Returns True and enables pro features only when the host name starts with "NW". The register
    ''' flag only decides whether a confirmation box is shown, and it is never written back.
    ''' </summary>
    Public Function NPCCuser(ByRef register As Boolean) As Boolean
        CompName = System.Net.Dns.GetHostName()

        If Microsoft.VisualBasic.Left(CompName, 2) = "NW" Then
            EnableProFeatures()
            UseStatus = "Licensed"
            If register Then MsgBox("Registration successfull for IXDEVEL users", MsgBoxStyle.Information)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' EnableProFeatures and DisableProFeatures keep the label and Freeversion in step: a hidden
    ''' label means pro mode.
    ''' </summary>
    Public Sub EnableProFeatures()
        FormM.LabelProVersion.Visible = False
        Freeversion = False
    End Sub

    Public Sub DisableProFeatures()
        FormM.LabelProVersion.Visible = True
        Freeversion = True
    End Sub

    ''' <summary>
    ''' Only a non-licensed state can fall back to free mode, once more than 180 days lie between
    ''' InstDate and today. It never turns features back on.
    ''' </summary>
    Public Sub CheckInstDate()
        If UseStatus <> "Licensed" Then
            If DateDiff(DateInterval.Day, InstDate, Today) > 180 Then DisableProFeatures()
        End If

    End Sub
    Public Function EncriptWithString()
        EncriptWithStringVal = "#$%&(*SHF@*)&^{):?&LGB^\$&#(#$)%(*$R|J@G$H*]@%{}"
        Return EncriptWithStringVal
    End Function
    ''' <summary>
    ''' XORs each character code with the key character at the same position. Because x Xor k Xor k
    ''' = x, DeCrypt restores the input. With a key code of 5, "N" (78) becomes 75, and 75 becomes
    ''' 78 again.
    ''' </summary>
    Public Function EnCrypt(ByVal DeCryptThisStr)
        Dim DeCryptStr As String
        DeCryptStr = ""
        EncriptWithString()
        Dim I, GetAsc, GetAsc1, XorAsc, FinalAsc, FinalDecStr
        For I = 1 To Len(DeCryptThisStr)
            GetAsc = Asc(Mid(EncriptWithStringVal, I, 1))
            GetAsc1 = Asc(Mid(DeCryptThisStr, I, 1))
            XorAsc = GetAsc Xor GetAsc1
            FinalAsc = XorAsc
            FinalDecStr = DeCryptStr + Chr(FinalAsc)
            DeCryptStr = FinalDecStr
        Next I
        Return DeCryptStr
    End Function
    ''' <summary>
    ''' Same steps as EnCrypt. Any change must be made in both, or stored settings will no longer
    ''' read back.
    ''' </summary>
    Public Function DeCrypt(ByVal EncryptedStr)
        Dim DeCryptStr As String
        DeCryptStr = ""
        EncriptWithString()
        Dim I, GetAsc, GetAsc1, XorAsc, FinalAsc, FinalDecStr
        For I = 1 To Len(EncryptedStr)
            GetAsc = Asc(Mid(EncriptWithStringVal, I, 1))
            GetAsc1 = Asc(Mid(EncryptedStr, I, 1))
            XorAsc = GetAsc Xor GetAsc1
            FinalAsc = XorAsc
            FinalDecStr = DeCryptStr + Chr(FinalAsc)
            DeCryptStr = FinalDecStr
        Next I
        Return DeCryptStr
    End Function
    Public Sub intialload()
        Dim wExDate As String = ""
        Dim WRegStatus As String
        WRegStatus = "NoKey"
        Dim wInstDate As DateTime = Today
        Dim DefWExDt As String = ""
        ' The defaults are encrypted so that a missing setting still decrypts to "NoKey".
        Dim RegStatus As String = EnCrypt("NoKey")
        ' If a stored value fails conversion to DateTime or Long, the exception skips the
        ' remaining reads and leaves their defaults in place.
        Try
            wExDate = DeCrypt(GetSetting(MyAppname, "Class", "exD", DefWExDt))
            WRegStatus = DeCrypt(GetSetting(MyAppname, "Class", "Key", RegStatus))

            UseStatus = DeCrypt(GetSetting(MyAppname, "Class", "Free", UseStatus))
            InstDate = GetSetting(MyAppname, "Class", "InstDate", Today)
            wInstDate = GetSetting(MyAppname, "Class", "ChkDate", Today)
            TillNowProcessed = GetSetting(MyAppname, "Class", "ProcessedCount", 0)

        Catch ex As Exception

        End Try
        ' Pro features start on. Only the CheckInstDate paths below can turn them off.
        EnableProFeatures()
        If NPCCuser(CBool(False)) Then
        Else
            If wExDate = "" And WRegStatus = "NoKey" Then
                UseStatus = "RegisterNow"
            ElseIf wExDate = "01/01/2010" And WRegStatus = "NoKey" Then
                ' Example: installed 100 days ago (more than 90) and last checked 40 days ago
                ' (more than 30) gives ShowReminder. A check 10 days ago gives Free.
                If DateDiff(DateInterval.Day, InstDate, Today) > 90 Then
                    If DateDiff(DateInterval.Day, wInstDate, Today) > 30 Then
                        UseStatus = "ShowReminder"
                    Else
                        UseStatus = "Free"
                    End If
                    CheckInstDate()
                End If
            ElseIf wExDate = "01/01/2050" And WRegStatus <> "NoKey" Then
                UseStatus = "Licensed"
            End If

            Select Case UseStatus
                Case "RegisterNow"
                    ' First-run defaults write the earlier marker date and today's dates, so the
                    ' next start takes the trial branch.
                    SaveSetting(MyAppname, "Class", "exD", EnCrypt("01/01/2010"))
                    SaveSetting(MyAppname, "Class", "Key", EnCrypt("NoKey"))
                    SaveSetting(MyAppname, "Class", "Free", EnCrypt("Yes"))
                    SaveSetting(MyAppname, "Class", "InstDate", Today)
                    SaveSetting(MyAppname, "Class", "ChkDate", Today)
                    SaveSetting(MyAppname, "Class", "ProcessedCount", 0)
                Case "Free"
                Case "Licensed"
                    ' Missing key parts decrypt to the same fixed word, so all four parts come
                    ' back equal.
                    Dim A0KK As String = EnCrypt("Draderia")
                    Dim A1KK As String = DeCrypt(GetSetting(MyAppname, "Class", "Key", A0KK))
                    Dim A2KK As String = DeCrypt(GetSetting(MyAppname, "Class", "Key1", A0KK))
                    Dim A3KK As String = DeCrypt(GetSetting(MyAppname, "Class", "Key2", A0KK))
                    Dim A4KK As String = DeCrypt(GetSetting(MyAppname, "Class", "Key3", A0KK))
                    ' In "CheckOnly" mode the key pattern counts only if the stored exD holds the
                    ' later marker date.
                    If CheckKey(A1KK, A2KK, A3KK, A4KK, "CheckOnly") = False Then
                        CheckInstDate()
                    Else
                        EnableProFeatures()
                    End If
                Case "ShowReminder"

                    MsgBox("Please consider registering the product. The product is in use for more than " + DateDiff(DateInterval.Day, InstDate, Today()).ToString + " days and has processed more than " + TillNowProcessed.ToString + " Images", MsgBoxStyle.Information, MyAppname)
                    ' Neither the message nor the dialog changes features. CheckInstDate decides
                    ' from UseStatus as it stands afterwards.
                    FrmLicense.ShowDialog()
                    CheckInstDate()

            End Select
        End If


    End Sub
    ''' <summary>
    ''' Checks one character from each part: K2's fourth, K3's first and K4's second must be 2, 4
    ''' and 6 codes past K1's second. If K1's second is "A" (65), they must be "C", "E" and "G".
    ''' </summary>
    Public Function CheckKey(ByVal K1 As String, ByVal K2 As String, ByVal K3 As String, ByVal K4 As String, ByVal ChkType As String) As Boolean
        Dim ChkBollrtn As Boolean = False

        Dim Asci, ASci2, ASci3, ASci4 As String
        Asci = Mid(K1, 2, 1)
        ASci2 = Mid(K2, 4, 1)
        ASci3 = Mid(K3, 1, 1)
        ASci4 = Mid(K4, 2, 1)

        DefdateVal = EnCrypt("01/01/2010")
        PackExDt = DeCrypt(GetSetting(MyAppname, "Class", "exD", DefdateVal))


        ' "Submit" tests only the pattern. Every other mode also requires the stored exD to be the
        ' later marker date or the literal "CheckOnly".
        If ChkType = "Submit" Then
            If (ASci2 = Chr(Asc(Asci) + 2) And ASci3 = Chr(Asc(Asci) + 4) And ASci4 = Chr(Asc(Asci) + 6)) Then
                ChkBollrtn = True
            End If
        Else
            If PackExDt = "01/01/2050" Then
                If (ASci2 = Chr(Asc(Asci) + 2) And ASci3 = Chr(Asc(Asci) + 4) And ASci4 = Chr(Asc(Asci) + 6)) Then
                    ChkBollrtn = True
                End If
            ElseIf PackExDt = "CheckOnly" Then
                If (ASci2 = Chr(Asc(Asci) + 2) And ASci3 = Chr(Asc(Asci) + 4) And ASci4 = Chr(Asc(Asci) + 6)) Then
                    ChkBollrtn = True
                End If
            End If
        End If

        Return ChkBollrtn
    End Function
End Module
