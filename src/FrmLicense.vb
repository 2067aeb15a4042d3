''' <summary>
''' Collects a four-part license key, validates it and, if accepted, stores it and switches the
''' application into licensed mode. Pasting a whole key into the first box splits it across all four
''' boxes, and typing advances focus from box to box toward the submit button. On submit, the parts
''' are upper-cased and passed to CheckKey. Only when the key is accepted are the encrypted key
''' parts, a fixed expiry date, the activation time and a "License" marker written to the "Class"
''' settings section, and only then are the pro features enabled. Other buttons open the purchase
''' page, record today's date when the user continues free, or show purchase information.
''' </summary>
Public Class FrmLicense

  Private Sub BtnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubmit.Click
    Dim Strlic1, Strlic2, Strlic3, StrLic4 As String
    Strlic1 = UCase(TBxLic1.Text)
    Strlic2 = UCase(TBxLic2.Text)
    Strlic3 = UCase(TBxLic3.Text)
    StrLic4 = UCase(TBxLic4.Text)

    Dim keX As String = EnCrypt("NoKey")
    ' In VB an empty string compares equal to Nothing, so an empty first box ends the submit
    ' quietly without any error message.
    If Strlic1 = Nothing Then Exit Sub

    If CheckKey(Strlic1, Strlic2, Strlic3, StrLic4, "Submit") = False Then
      MsgBox("The entered licence key is not valid!!!" & vbNewLine & vbNewLine & "Please recheck the entered key and try again." & vbNewLine & vbNewLine & "You may also copy and paste the whole License Key.", MsgBoxStyle.Critical, MyAppname)
      Exit Sub
    End If

    ' The settings are written only after CheckKey succeeds, so a rejected key leaves the stored
    ' settings unchanged.
    SaveSetting(MyAppname, "Class", "exD", EnCrypt("01/01/2050"))
    SaveSetting(MyAppname, "Class", "Key", EnCrypt(Strlic1))
    SaveSetting(MyAppname, "Class", "Key1", EnCrypt(Strlic2))
    SaveSetting(MyAppname, "Class", "Key2", EnCrypt(Strlic3))
    SaveSetting(MyAppname, "Class", "Key3", EnCrypt(StrLic4))
    SaveSetting(MyAppname, "Class", "keD", EnCrypt(Now))
    SaveSetting(MyAppname, "Class", "Free", EnCrypt("License"))
    UseStatus = "Licensed"
    Licencing.EnableProFeatures()
  End Sub
  Private Sub TBxLic1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBxLic1.TextChanged
    Dim nhap As String = Trim(TBxLic1.Text)

    ' A full key is four 5-character groups joined by three separators; for example
    ' "ABCDE-FGHIJ-KLMNO-PQRST" splits into ABCDE, FGHIJ, KLMNO and PQRST. The separator
    ' characters themselves are never checked.
    If Len(nhap) = 23 Then 'exact total of 23
      TBxLic1.Text = Microsoft.VisualBasic.Left(nhap, 5)
      TBxLic2.Text = Mid(nhap, 7, 5)
      TBxLic3.Text = Mid(nhap, 13, 5)
      TBxLic4.Text = Mid(nhap, 19, 5)
    ElseIf Len(nhap) = 4 Then
      TBxLic2.Focus()
    End If
  End Sub

  Private Sub FrmLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Clearing the boxes on each load stops earlier input from showing when the form is reopened.
    TBxLic1.Text = Nothing
    TBxLic2.Text = Nothing
    TBxLic3.Text = Nothing
    TBxLic4.Text = Nothing
    TBxLic1.Text = Nothing : TBxLic1.Focus()
  End Sub

  Private Sub TBxLic2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBxLic2.TextChanged
    Dim nhap As String = Trim(TBxLic2.Text)
    If Len(nhap) = 4 Then
      TBxLic3.Focus()
    End If
  End Sub

  Private Sub TBxLic3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBxLic3.TextChanged
    Dim nhap As String = Trim(TBxLic3.Text)
    If Len(nhap) = 4 Then
      TBxLic4.Focus()
    End If
  End Sub

  Private Sub TBxLic4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBxLic4.TextChanged
    Dim nhap As String = Trim(TBxLic4.Text)
    If Len(nhap) = 4 Then
      BtnSubmit.Focus()
    End If
  End Sub
  Private Sub BtnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPurchase.Click
    Dim www As String = "http://ixbelia.com/index.php/purchase/zipsizer.html"
    ' Opens the purchase page with the system's default handler for the link.
    System.Diagnostics.Process.Start(www)
  End Sub

  Private Sub BtnContinueFree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContinueFree.Click
    ' The date is stored as plain text, unlike the values written when a key is accepted.
    SaveSetting(MyAppname, "Class", "ChkDate", Today)
  End Sub

  Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
    MsgBox("License keys are instantly delivered to your email address after a successful purchase." & _
          vbNewLine & "This price is a one time fee and there is no subscription fees further." & vbNewLine & vbNewLine & "These small contributions will help us in delivering quality products at very low price." & _
          vbNewLine & vbNewLine & "Thank you for your consideration!!!", MsgBoxStyle.Information, MyAppname)
  End Sub

End Class
