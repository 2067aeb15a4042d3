''' <summary>
''' The licence dialog, the trial and the help icons, starting from FormM as the program joins it.
''' No licence key is made: the tests stay behind the check.
''' </summary>
Public Class LicenceTests

    ''' <summary>
    ''' Answering runs the click and hands each shown window and its text to the callback. The test
    ''' expects two entries: the dialog, whose text is "Register", and the bad-key message.
    ''' </summary>
    <Fact>
    Public Sub RegisterOpensTheDialogWhichRefusesABadKey()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   Dim lic = Zipsizer.My.MyProject.Forms.FrmLicense
                   Dim split As String() = Nothing
                   ' For the licence dialog, the work is queued with BeginInvoke so it runs once
                   ' the dialog is up and pumping messages. Returning None answers nothing, so the
                   ' dialog stays open until the queued Close.
                   Dim shown = Answering(Sub() f.RegisterToolStripMenuItem.PerformClick(),
                                         Function(w, text)
                                             If w IsNot lic Then Return DialogResult.OK
                                             lic.BeginInvoke(New MethodInvoker(Sub()
                                                                                   ' Submitting with all four boxes empty comes first;
                                                                                   ' because only two entries are expected in shown,
                                                                                   ' this submit shows no message.
                                                                                   lic.BtnSubmit.PerformClick()
                                                                                   ' A whole dashed key typed into the first box is
                                                                                   ' expected to be split across the four boxes, five
                                                                                   ' characters each.
                                                                                   lic.TBxLic1.Text = "ABCDE-FGHIJ-KLMNO-PQRST"
                                                                                   split = {lic.TBxLic1.Text, lic.TBxLic2.Text, lic.TBxLic3.Text, lic.TBxLic4.Text}
                                                                                   lic.BtnSubmit.PerformClick()
                                                                                   lic.Close()
                                                                               End Sub))
                                             Return DialogResult.None
                                         End Function)
                   Assert.Equal({"ABCDE", "FGHIJ", "KLMNO", "PQRST"}, split)
                   Assert.Equal(2, shown.Count)
                   Assert.Equal("Register", shown(0))
                   Assert.StartsWith("The entered licence key is not valid!!!", shown(1))
                   ' The refused key leaves Key1 at its "none" default and does not switch the
                   ' program to the free version.
                   Assert.Equal("none", GetSetting(MyAppname, "Class", "Key1", "none"))
                   Assert.False(Freeversion)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemindMeSavesTodayAsChkDate()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   Dim lic = Zipsizer.My.MyProject.Forms.FrmLicense
                   Answering(Sub() f.RegisterToolStripMenuItem.PerformClick(),
                             Function(w, text)
                                 ' Every window that comes up is answered by choosing to continue
                                 ' free, and the test expects that choice to store today's date as
                                 ' ChkDate.
                                 lic.BtnContinueFree.PerformClick()
                                 Return DialogResult.Cancel
                             End Function)
                   Assert.Equal(Today, CDate(GetSetting(MyAppname, "Class", "ChkDate", "")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartBeginsTheTrialAndALaterStartKeepsIt()
        Ui.Run(Sub()
                   ' On a first start the test expects ShowFormM to store today as both InstDate
                   ' and ChkDate.
                   ShowFormM()
                   Assert.Equal(Today, CDate(GetSetting(MyAppname, "Class", "InstDate", "")))
                   Assert.Equal(Today, CDate(GetSetting(MyAppname, "Class", "ChkDate", "")))
                   SaveSetting(MyAppname, "Class", "InstDate", Today.AddDays(-5))
                   ' Loading again after back-dating the stored install date must keep that date
                   ' and load it into InstDate, rather than restarting the trial.
                   intialload()
                   Assert.Equal(Today.AddDays(-5), CDate(GetSetting(MyAppname, "Class", "InstDate", "")))
                   Assert.Equal(Today.AddDays(-5), InstDate)
               End Sub)
    End Sub

    <Fact>
    Public Sub TrialRemindsAfter90DaysAndDropsProFeaturesAfter180()
        Ui.Run(Sub()
                   TrialBegun(100, 40)
                   ' Every message is answered with Cancel; the expected reminder quotes the
                   ' 100-day count, and the Register dialog follows it.
                   Dim shown = Answering(Sub() ShowFormM(), DialogResult.Cancel)
                   Assert.Equal(2, shown.Count)
                   Assert.StartsWith("Please consider registering the product. The product is in use for more than 100 days", shown(0))
                   Assert.Equal("Register", shown(1))
                   ' At 100 days the program is still not the free version; only the later run at
                   ' 200 days shows the Pro-only note.
                   Assert.False(Freeversion)
               End Sub)
        Ui.Run(Sub()
                   TrialBegun(200, 1)
                   Dim f = ShowFormM()
                   f.TabMain.SelectTab("TabAdvanced")
                   Assert.True(f.LabelProVersion.Visible)
                   Assert.Equal("Note: Advanced features will be processed only in Pro version", f.LabelProVersion.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpIconsShowTheirMessages()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   ' The last icon belongs to the licence dialog rather than FormM.
                   Dim icons As New List(Of Control) From {f.PictureBox1, f.PictureBox2, f.PictureBox3, f.PictureBox4, f.PictureBox5, f.PictureBox6, f.PictureBox7, f.PictureBox8, Zipsizer.My.MyProject.Forms.FrmLicense.PictureBox4}
                   ' Each icon's OnClick is raised in list order, so shown(i) is matched against
                   ' starts(i) below.
                   Dim shown = Answering(Sub() icons.ForEach(Sub(icon) Raise(icon, "OnClick", EventArgs.Empty)), DialogResult.OK)
                   Dim starts = {"Select the Source Folder or Image Files", "Select the Maximum Dimension", "Select the Folder to save", "All the images will be processed",
                                 "Watermark can be added", "Processed output files can be renamed", "Input images can be cropped", "Images only in the below selected formats",
                                 "License keys are instantly delivered"}
                   Assert.Equal(starts.Length, shown.Count)
                   For i = 0 To starts.Length - 1
                       Assert.StartsWith(starts(i), shown(i))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub RulesOfKeyAndInstallDate()
        Ui.Run(Sub()
                   ShowFormM()
                   ' A made-up key fails in both the "Submit" and the "CheckOnly" modes.
                   Assert.False(CheckKey("ABCDE", "FGHIJ", "KLMNO", "PQRST", "Submit"))
                   Assert.False(CheckKey("ABCDE", "FGHIJ", "KLMNO", "PQRST", "CheckOnly"))
                   UseStatus = ""
                   ' Exactly 180 days since install, unlicensed, keeps the full version.
                   InstDate = Today.AddDays(-180)
                   CheckInstDate()
                   Assert.False(Freeversion)
                   UseStatus = "Licensed"
                   ' A status of "Licensed" keeps the full version even past 180 days.
                   InstDate = Today.AddDays(-181)
                   CheckInstDate()
                   Assert.False(Freeversion)
                   ' With the status cleared at 181 days, the check switches to the free version,
                   ' so the cut-off lies between 180 and 181 days.
                   UseStatus = ""
                   CheckInstDate()
                   Assert.True(Freeversion)
               End Sub)
    End Sub

End Class
