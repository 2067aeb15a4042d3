''' <summary>
''' Both tests run on the one shared UI thread through Ui.Run, which clears the saved settings and
''' frees the default forms around each test. The first starts the program through its real entry
''' point and uses a timer tick, inside the running message loop, to read FormM's starting state and
''' close it, answering the exit question Yes. The second shows FormM directly and reads the About
''' box's labels.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramStartsOnFormM()
        Ui.Run(Sub()
                   Dim seen As New List(Of String)
                   Dim closing As List(Of String) = Nothing
                   Dim t As New Windows.Forms.Timer With {.Interval = 300}
                   AddHandler t.Tick, Sub()
                                          ' Stopping here makes the tick run once, so the form is
                                          ' read and closed only one time.
                                          t.Stop()
                                          Dim f As FormM = Zipsizer.My.MyProject.Forms.FormM
                                          seen.Add(Application.OpenForms.Cast(Of Form).Contains(f).ToString)
                                          seen.AddRange({f.CmBxSelectSize.Text, f.CmbxOutputFormat.Text.ToLower, f.ToolStripStatusText1.Text})
                                          closing = Ui.Answering(Sub() f.Close(), DialogResult.Yes)
                                      End Sub
                   t.Start()
                   ' Main blocks while its message loop runs, so seen and closing are filled by
                   ' the tick before the asserts.
                   Zipsizer.My.MyApplication.Main(New String() {})
                   Assert.Equal({"True", "1024", ".jpg", "Ready"}, seen)
                   Assert.Equal({"Do you want to exit?"}, closing)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   Dim about As String() = Nothing
                   Answering(Sub() f.AboutToolStripMenuItem.PerformClick(),
                             Function(w, text)
                                 Dim box = CType(w, AboutBox1)
                                 about = {box.LabelProductName.Text, box.LabelVersion.Text}
                                 box.OKButton.PerformClick()
                                 ' None keeps Answering from setting a result, since the OK click
                                 ' already closes the box.
                                 Return DialogResult.None
                             End Function)
                   Assert.Equal({"Zipsizer", "Version 1.0.0.0"}, about)
               End Sub)
    End Sub

End Class
