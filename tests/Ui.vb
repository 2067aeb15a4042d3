Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs each test on a UI thread of its own and answers the modal windows that the program opens.
''' </summary>
Module Ui

    ''' <summary>
    ''' The program's default forms (My.Forms) belong to the thread, so each test gets them anew.
    ''' The settings are cleared first; the runner gives the tests a HOME of their own.
    ''' </summary>
    Sub Run(body As Action)
        Try
            DeleteSetting(FunctionModule.MyAppname)
        Catch ex As ArgumentException
        End Try
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(120000), "the test timed out")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs a step while a timer hands each modal window that it opens to reply, with its text (a
    ''' message box's message, else the caption); reply returns the result that closes it, or None to
    ''' leave it to reply. Returns the texts in the order shown.
    ''' </summary>
    Function Answering(stepToRun As Action, reply As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim shown As New List(Of String)
        Dim handled As New List(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   handled.RemoveAll(Function(f) Not f.Visible)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) Then
                                           handled.Add(f)
                                           Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           Dim text As String = If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
                                           shown.Add(text)
                                           Dim result = reply(f, text)
                                           If result <> DialogResult.None Then f.DialogResult = result
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            stepToRun()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

    Function Answering(stepToRun As Action, result As DialogResult) As List(Of String)
        Return Answering(stepToRun, Function(f, text) result)
    End Function

End Module
