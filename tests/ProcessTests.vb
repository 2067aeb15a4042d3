''' <summary>
''' Batch processing from the Image Input tab, through FormM as the program joins it.
''' </summary>
Public Class ProcessTests

    ''' <summary>
    ''' Builds the expected completion message. For example, Done(1) gives "…1 File Processed. " and
    ''' then the question. Done(2, "2 Files overwirtten.") puts the overwrite note after the space
    ''' that follows "Processed.", so the note must match the program's text exactly.
    ''' </summary>
    Private Shared Function Done(files As Integer, Optional overwritten As String = "") As String
        Return "Processing Completed!!!" & vbCrLf & vbCrLf & files & If(files = 1, " File", " Files") & " Processed. " & overwritten & vbCrLf & vbCrLf & "Do you want to open the Output Folder?"
    End Function

    <Fact>
    Public Sub FolderWithSubFoldersIsResizedIntoTheSameTree()
        Ui.Run(Sub()
                   Dim src = NewFolder(), out = NewFolder()
                   MakeImage(Path.Combine(src, "a.png"), 400, 200)
                   ' Each image is scaled so that its longer side is 200. 400x200 becomes 200x100,
                   ' and 100x300 becomes 200/300*100 = 66.7 wide, rounded to 67. The .bmp source
                   ' comes out as .png inside the same "sub" folder.
                   MakeImage(Path.Combine(src, "sub", "b.bmp"), 100, 300)
                   File.WriteAllText(Path.Combine(src, "notes.txt"), "not an image")
                   Dim f = ShowFormM()
                   f.TbxFolderPath.Text = src
                   f.TbxOutputFolder.Text = out
                   f.ChBxSubFolders.Checked = True
                   f.CmBxSelectSize.Text = "200"
                   f.CmbxOutputFormat.Text = ".png"
                   ' The text file is left out of the processed count of 2 and writes no output.
                   Assert.Equal({Done(2)}, StartProcess(f))
                   Assert.Equal(New Size(200, 100), SizeOf(Path.Combine(out, "a.png")))
                   Assert.Equal(New Size(67, 200), SizeOf(Path.Combine(out, "sub", "b.png")))
                   Assert.Equal(2, Directory.GetFiles(out, "*", SearchOption.AllDirectories).Length)
                   ' The file list of the run is what the data view shows.
                   Assert.Equal(3, CType(Zipsizer.My.MyProject.Forms.FormViewData.DGVFiles.DataSource, DataTable).Rows.Count)
                   ' A source that ends in a separator, as a drive root does, gives the same tree.
                   f.TbxFolderPath.Text = src & Path.DirectorySeparatorChar
                   ' The second run writes to the same relative paths, so no third file appears.
                   ' Both outputs are replaced, and the message reports the overwrite.
                   Assert.Equal({Done(2, "2 Files overwirtten.")}, StartProcess(f))
                   Assert.Equal(2, Directory.GetFiles(out, "*", SearchOption.AllDirectories).Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub FilesListIsProcessed()
        Ui.Run(Sub()
                   Dim src = NewFolder(), out = NewFolder()
                   Dim a = MakeImage(Path.Combine(src, "a.png"), 300, 300), b = MakeImage(Path.Combine(src, "b.gif"), 30, 60)
                   Dim c = MakeImage(Path.Combine(src, "c.jpg"), 50, 50)
                   Dim f = ShowFormM()
                   f.RBtnSFiles.Checked = True
                   ' Choose answers the open-file dialog with file c; the dialog is the only
                   ' window shown.
                   Assert.Equal(1, Answering(Sub() f.BtnSelFiles.PerformClick(), Choose(f.OpenFileDialog1, c)).Count)
                   f.BtnErase.PerformClick()
                   Assert.Equal(0, f.LBoxSelFiles.Items.Count)
                   Answering(Sub() f.BtnSelFiles.PerformClick(), Choose(f.OpenFileDialog1, a))
                   Dim drop As New DataObject(DataFormats.FileDrop, New String() {b})
                   Dim dragged As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                   ' For FileDrop data, drag-enter must set the effect to Copy, or the drop would
                   ' not be accepted.
                   Raise(f.LBoxSelFiles, "OnDragEnter", dragged)
                   Assert.Equal(DragDropEffects.Copy, dragged.Effect)
                   Raise(f.LBoxSelFiles, "OnDragDrop", dragged)
                   ' The dropped file is appended after the one picked in the dialog.
                   Assert.Equal({a, b}, f.LBoxSelFiles.Items.Cast(Of String))
                   f.TbxOutputFolder.Text = out
                   f.CmBxSelectSize.Text = "100"
                   ' No output format is set here, and both outputs are expected as .jpg.
                   Assert.Equal({Done(2)}, StartProcess(f))
                   ' Images smaller than the target are enlarged as well. The 30x60 gif becomes
                   ' 50x100, its height raised to 100 and its width scaled by the same 100/60.
                   Assert.Equal(New Size(100, 100), SizeOf(Path.Combine(out, "a.jpg")))
                   Assert.Equal(New Size(50, 100), SizeOf(Path.Combine(out, "b.jpg")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SameSizeKeepsDimensionsCompressWritesJpegAt75AndElseTheChosenFormat()
        Ui.Run(Sub()
                   Dim src = NewFolder(), out = NewFolder()
                   Dim a = MakeImage(Path.Combine(src, "a.png"), 333, 111, Color.Orange)
                   Dim f = ShowFormM()
                   f.TbxFolderPath.Text = src
                   f.TbxOutputFolder.Text = out
                   f.CmBxSelectSize.Text = "Same Size"
                   ' Compress is on by default.
                   Assert.True(f.ChBxCompress.Checked)
                   ' With "Same Size" and Compress, the output keeps 333x111 and is written as
                   ' .jpg whatever the source format.
                   Assert.Equal({Done(1)}, StartProcess(f))
                   Dim expected As New MemoryStream
                   Using img = Image.FromFile(a)
                       Dim quality As New Imaging.EncoderParameters(1)
                       quality.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, 75L)
                       ' Saving the source through the JPEG encoder at quality 75 gives the bytes
                       ' the output file must match exactly.
                       img.Save(expected, Imaging.ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = Imaging.ImageFormat.Jpeg.Guid), quality)
                   End Using
                   Assert.Equal(New Size(333, 111), SizeOf(Path.Combine(out, "a.jpg")))
                   Assert.Equal(expected.ToArray(), File.ReadAllBytes(Path.Combine(out, "a.jpg")))
                   ' "Custom" with no number typed resizes to the default size.
                   f.ChBxCompress.Checked = False
                   f.CmbxOutputFormat.Text = ".bmp"
                   f.CmBxSelectSize.SelectedItem = "Custom"
                   Assert.Equal({Done(1)}, StartProcess(f))
                   ' The blank custom size falls back to 1024 and is written back into the box.
                   ' 333x111 then becomes 1024 by 1024*111/333 = 341.3, truncated to 341.
                   Assert.Equal("1024", f.CmBxSelectSize.Text)
                   Using img = Image.FromFile(Path.Combine(out, "a.bmp"))
                       Assert.Equal({New Size(1024, 341), Imaging.ImageFormat.Bmp}, {CObj(img.Size), img.RawFormat})
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FolderChecksStopOrAskBeforeStarting()
        Ui.Run(Sub()
                   Dim src = NewFolder()
                   MakeImage(Path.Combine(src, "a.png"), 20, 20)
                   Dim f = ShowFormM()
                   f.TbxFolderPath.Text = src
                   f.TbxOutputFolder.Text = ""
                   ' An empty output path and a missing output folder give the same message.
                   Assert.Equal({"Invalid Output Folder!!!"}, StartProcess(f))
                   f.TbxOutputFolder.Text = Path.Combine(src, "missing")
                   Assert.Equal({"Invalid Output Folder!!!"}, StartProcess(f))
                   f.TbxOutputFolder.Text = NewFolder()
                   f.TbxFolderPath.Text = Path.Combine(src, "missing")
                   Assert.Equal({"Invalid Source Folder!!!"}, StartProcess(f))
                   f.TbxFolderPath.Text = src
                   f.TbxOutputFolder.Text = Path.Combine(src, "out")
                   f.ChBxSubFolders.Checked = True
                   ' With subfolders on, an output folder inside the source is refused, and the
                   ' output box is cleared.
                   Assert.Equal({"The Output Folder cannot be within Source Folder!"}, StartProcess(f))
                   Assert.Equal("", f.TbxOutputFolder.Text)
                   f.ChBxSubFolders.Checked = False
                   f.TbxOutputFolder.Text = src
                   ' Cancelling the same-folder question stops the run before any counting, so the
                   ' total label keeps its "." placeholder.
                   Dim same = StartProcess(f, Function(w, text) DialogResult.Cancel)
                   Assert.StartsWith("Source Folder and  Output Folder are the same.", same.Single())
                   Assert.Equal(".", f.LblTotalFilesCount.Text)
                   ' OK accepts the same-folder question and No declines the later prompt, so the
                   ' run completes and writes a.jpg beside a.png.
                   same = StartProcess(f, Function(w, text) If(text.StartsWith("Source Folder"), DialogResult.OK, DialogResult.No))
                   Assert.Equal(Done(1), same(1))
                   Assert.True(File.Exists(Path.Combine(src, "a.jpg")))
                   ' Files mode: a chosen file that lies in the output folder is asked about.
                   f.RBtnSFiles.Checked = True
                   f.LBoxSelFiles.Items.Add(Path.Combine(src, "a.png"))
                   ' Here the output folder is src, which holds the listed file.
                   same = StartProcess(f, Function(w, text) DialogResult.Cancel)
                   Assert.StartsWith("Some of the selected image files are from the Output Folder.", same.Single())
                   ' A sibling whose name begins with the source's is not inside it.
                   f.RBtnSFolder.Checked = True
                   f.ChBxSubFolders.Checked = True
                   ' src & "2" starts with the same text as src, yet the run goes ahead with
                   ' subfolders on, so containment is not judged by a plain prefix match.
                   f.TbxOutputFolder.Text = Directory.CreateDirectory(src & "2").FullName
                   StartProcess(f)
                   Assert.True(File.Exists(Path.Combine(src & "2", "a.jpg")))
               End Sub)
    End Sub

    ''' <summary>
    ''' FormM on a folder of count 900x700 images, so that a run can be caught while it goes on.
    ''' </summary>
    Private Shared Function OnManyImages(count As Integer, ByRef out As String) As FormM
        ' The output folder comes back through the ByRef out parameter, so callers can inspect it
        ' after the run.
        Dim src = NewFolder()
        out = NewFolder()
        For i = 1 To count
            ' Several hundred thousand pixels per image keeps a run long enough for the test to
            ' act while it is still going.
            MakeImage(Path.Combine(src, "p" & i & ".png"), 900, 700)
        Next
        Dim f = ShowFormM()
        f.TbxFolderPath.Text = src
        f.TbxOutputFolder.Text = out
        Return f
    End Function

    <Fact>
    Public Sub CancelStopsAfterTheCurrentFileAndARefusedExitDoesNot()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnManyImages(30, out)
                   ' Closing during the run asks to exit. The expected result has the run
                   ' finishing all 30 files with the form still open.
                   Assert.Equal({"Do you want to exit?", Done(30)}, StartProcess(f, duringRun:=Sub() f.Close()))
                   Assert.True(f.Visible)
                   ' The first run's outputs are cleared so that the next count holds only files
                   ' from the cancelled run.
                   Array.ForEach(Directory.GetFiles(out), AddressOf File.Delete)
                   Dim shown = StartProcess(f, duringRun:=Sub() f.BtnCancel.PerformClick())
                   Dim saved = Directory.GetFiles(out).Length
                   ' Cancel takes effect after some files but before all of them, and the
                   ' completion message reports exactly the number saved.
                   Assert.InRange(saved, 1, 29)
                   Assert.Equal({Done(saved)}, shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusTabAndPreviewFollowTheRun()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnManyImages(20, out)
                   Dim previewed As Size
                   StartProcess(f, Function(w, text)
                                       ' Any window other than the preview is answered No.
                                       If text <> "Preview" Then Return DialogResult.No
                                       Dim until = Now.AddSeconds(20)
                                       ' The preview image may arrive later, so messages are
                                       ' pumped for up to 20 seconds until it shows.
                                       Do While previewed.IsEmpty AndAlso Now < until
                                           Application.DoEvents()
                                           Dim shown = Zipsizer.My.MyProject.Forms.FrmPreview.PBxPreview.Image
                                           If shown IsNot Nothing Then previewed = shown.Size
                                       Loop
                                       Return DialogResult.Cancel
                                   End Function,
                                   Sub()
                                       ' While the run goes on, the Status tab is selected, the
                                       ' total count is shown and a thumbnail is set.
                                       Assert.Equal("TabPageStatus", f.TabMain.SelectedTab.Name)
                                       Assert.Equal("20", f.LblTotalFilesCount.Text)
                                       Assert.NotNull(f.PBxThumbnail.Image)
                                       f.BtnPreview.PerformClick()
                                   End Sub)
                   ' The preview uses the default size of 1024: 900x700 becomes 1024 by
                   ' 700*1024/900 = 796.4, giving 796.
                   Assert.Equal(New Size(1024, 796), previewed)
                   Assert.Equal("20", f.LblProcessFilesCount.Text)
                   ' After the run all 20 are counted and the preview button is disabled.
                   Assert.False(f.BtnPreview.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviousFoldersAreLoadedAndExitAsksFirst()
        Ui.Run(Sub()
                   Dim src = NewFolder(), out = NewFolder()
                   MakeImage(Path.Combine(src, "a.png"), 20, 20)
                   Dim f = ShowFormM()
                   f.TbxFolderPath.Text = src
                   f.TbxOutputFolder.Text = out
                   f.CmBxSelectSize.Text = "500"
                   f.CmbxOutputFormat.Text = ".bmp"
                   ' The run is what stores the folders, size and format that are loaded back
                   ' below.
                   StartProcess(f)
                   f.TbxFolderPath.Text = "" : f.TbxOutputFolder.Text = "" : f.CmBxSelectSize.Text = "100" : f.CmbxOutputFormat.Text = ".png"
                   f.LoadPreviousFoldersToolStripMenuItem.PerformClick()
                   ' The format is compared in lower case, so only its letters are checked, not
                   ' their case.
                   Assert.Equal({src, out, "500", ".bmp"}, {f.TbxFolderPath.Text, f.TbxOutputFolder.Text, f.CmBxSelectSize.Text, f.CmbxOutputFormat.Text.ToLower})
                   ' Answering No to the exit question keeps the form shown; Yes hides it.
                   Assert.Equal({"Do you want to exit?"}, Answering(Sub() f.ExitToolStripMenuItem.PerformClick(), DialogResult.No))
                   Assert.True(f.Visible)
                   Answering(Sub() f.ExitToolStripMenuItem.PerformClick(), DialogResult.Yes)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub RulesOfTimeSizeFoldersAndResizing()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   ' 3725 seconds is 1 h, 2 min and 5 s. Hours do not wrap at 24, so 360000
                   ' seconds gives "100:00:00".
                   Assert.Equal("01:02:05", f.GetTime(3725))
                   Assert.Equal("100:00:00", f.GetTime(360000))
                   f.CmBxSelectSize.Text = "Same Size"
                   ' "Same Size" yields 1x1 rather than the image's own size.
                   Assert.Equal(New Size(1, 1), f.GetSize())
                   f.CmBxSelectSize.Text = "800"
                   Assert.Equal(New Size(800, 800), f.GetSize())
                   f.CmBxSelectSize.Text = "big"
                   ' Text that is not a number falls back to 1024 and is written back into the
                   ' box.
                   Assert.Equal(New Size(1024, 1024), f.GetSize())
                   Assert.Equal("1024", f.CmBxSelectSize.Text)
                   Dim there = NewFolder()
                   Assert.Equal("NoError", f.CheckedNoErrorsOnFolders(there, there))
                   ' With both paths missing, the source error is the one returned.
                   Assert.Equal("Invalid Source Folder!!!", f.CheckedNoErrorsOnFolders("/no/such/out", "/no/such/src"))
                   f.RBtnSFiles.Checked = True
                   f.LBoxSelFiles.Items.Add(Path.Combine(there, "x.png"))
                   ' In files mode, a listed file inside the first folder gives the overwrite
                   ' result even though the second path is empty.
                   Assert.Equal("SourceCouldbeOverwritten", f.CheckedNoErrorsOnFolders(there, ""))
                   Using big As New Bitmap(4000, 3000)
                       ' By default the aspect ratio is kept: 4000x3000 fits 1024 wide and
                       ' 3000*1024/4000 = 768 high. Passing False stretches the image to the full
                       ' box.
                       Assert.Equal(New Size(1024, 768), ResizeImage(big, New Size(1024, 1024)).Size)
                       Assert.Equal(New Size(1024, 1024), ResizeImage(big, New Size(1024, 1024), False).Size)
                   End Using
               End Sub)
    End Sub

End Class
