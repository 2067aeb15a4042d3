' Resizes or crops a batch of images on a BackgroundWorker thread, optionally watermarks and
' renames them, and saves each one to the output location stored in its grid row. DoWork walks the
' rows of DGVFiles and writes progress into shared form fields (ElapsedDura, BalanceDura,
' ProcessedCount). It then calls ReportProgress, and the ProgressChanged handler copies those
' fields into labels on the UI thread. RunWorkerCompleted resets the controls, reports the counts,
' offers to open the output folder and adds this run to the stored lifetime total. BtnCancel only
' requests cancellation, and DoWork checks for it after each row.
Imports System.ComponentModel
Imports System.IO

Partial Public Class FormM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the worker thread. Each failing file is swallowed by its own Catch, so it is neither
    ''' counted nor reported, and the loop moves on to the next row.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Number of files saved successfully in this run. It drives the time estimate and the
        ' progress percentage.
        Dim Processed As Integer = 0
        Dim ActualSpeed As Integer
        Dim EstimatedSec As Integer

        ' Turns off the cross-thread check, so the control reads below (check boxes, radio
        ' buttons, text boxes) do not throw when made from the worker thread.
        CheckForIllegalCrossThreadCalls = False

        Dim StartTime As DateTime = Now

        ActualSpeed = 0
        EstimatedSec = 0

        Dim ImageExt As String

        Try

            ' The last-used folders, size and format are stored before any file is processed, so
            ' they persist even if the run is cancelled or fails. Errors from storing them are
            ' ignored.
            SaveSetting(FunctionModule.MyAppname, "Class", "PrevSourceFolder", TbxFolderPath.Text)
            SaveSetting(FunctionModule.MyAppname, "Class", "PrevOutFolder", TbxOutputFolder.Text)
            SaveSetting(FunctionModule.MyAppname, "Class", "PrevSize", CmBxSelectSize.Text)
            SaveSetting(FunctionModule.MyAppname, "Class", "PrevFormat", CmbxOutputFormat.Text)

        Catch x As Exception 'file could be locked or access denied

        End Try

        ElapsedDura = ""
        BalanceDura = ""

        ' Reset here because ProgressChanged reads this field and RunWorkerCompleted adds it to
        ' the lifetime total.
        ProcessedCount = 0
        LoadingComplete = True

        For Each MyFile As DataGridViewRow In DGVFiles.Rows

            ' The DBNull check comes first so the string comparison never sees a DBNull cell. Only
            ' rows whose Status is "Active" are processed.
            If Not IsDBNull(MyFile.Cells("Status").Value) Then
                If MyFile.Cells("Status").Value = "Active" Then

                    Try
                        Dim FullFileName As String = MyFile.Cells("FullFileName").Value
                        ImageExt = MyFile.Cells("Extension").Value

                        ' The source bitmap is disposed at End Using. Everything derived from it
                        ' must be finished inside this block.
                        Using ImgFile As Bitmap = New Bitmap(FullFileName)

                            ' The controls belong to the UI thread, so they are written there.
                            Invoke(Sub()
                                       ' Invoke blocks until the UI thread has run the lambda, so
                                       ' ImgFile is still alive while its size is read.
                                       TBxImageWidth.Text = ImgFile.Width
                                       TBxImageHeight.Text = ImgFile.Height

                                       TBxCurrentFile.Text = FullFileName
                                       ' Size is in bytes and is shown in KB, rounded. For
                                       ' example, 153600 bytes shows 150.
                                       TbxFileSize.Text = Math.Round(MyFile.Cells("Size").Value / 1024, 0)
                                       TbxFileName.Text = MyFile.Cells("FileName").Value


                                       FrmPreview.ToolStripStatusLabelFilePath.Text = MyFile.Cells("FileName").Value
                                   End Sub)

                            Dim Bmp As Bitmap

                            ' Cropping, watermarking and renaming run only while the pro features
                            ' are enabled. Otherwise the image is only resized.
                            If ChBxCropImage.Checked = True And Freeversion = False Then

                                ' Crop size and position come from the source size at scale 1.0.
                                ' CropLocRef selects the reference point for the crop.
                                Dim SizeMax As Size = GetCropSize(ImgFile.Size, 1.0F)
                                Dim CropLoc As Size = GetCropLocation(ImgFile.Size, 1.0F)

                                Bmp = CropImage(ImgFile, SizeMax, CropLoc, CropLocRef, True)

                            Else

                                Dim objSize As Size = GetSize()

                                ' A 1x1 result from GetSize is treated as "keep original size":
                                ' the source bitmap itself is used with no copy.
                                If objSize.Width = 1 And objSize.Height = 1 Then
                                    objSize = ImgFile.Size
                                    Bmp = ImgFile

                                Else
                                    Bmp = ResizeImage(ImgFile, objSize, True)

                                End If
                            End If

                            If Freeversion = False Then

                                If RBtnWMPicture.Checked = True Then

                                    If LblWMPictureFile.Text <> "" Then

                                        ' Loads the watermark picture from the path shown in the
                                        ' label. An empty label skips the picture watermark
                                        ' entirely.
                                        Dim WMImg As Bitmap = New Bitmap(LblWMPictureFile.Text)

                                        ' WMLoc is an anchor point, not a top-left corner. The
                                        ' Select below offsets it by the watermark size to suit
                                        ' each position name.
                                        Dim WMLoc As Size = GetWMLocation(Bmp.Size, 1.0F)

                                        Dim WMMaxSizTemp As Integer
                                        ' The size limit is either a fixed pixel value or a
                                        ' percentage of the output height. For example, a
                                        ' 1000-px-high image at 10 gives a 100x100 bound.
                                        If WMSizUnit = "Pixels" Then
                                            WMMaxSizTemp = WMMaxSiz

                                        Else
                                            WMMaxSizTemp = Math.Round(Bmp.Height * WMMaxSiz / 100, 0)  'as a percent of bmp height
                                        End If

                                        Dim SizeForWMRatio As Size = New Size(WMMaxSizTemp, WMMaxSizTemp)

                                        ' The full-size watermark is disposed as soon as the
                                        ' resized copy exists. Only the copy is drawn and later
                                        ' disposed.
                                        Dim WMFile As Bitmap = WMImg
                                        WMImg = ResizeImage(WMFile, SizeForWMRatio, True)
                                        WMFile.Dispose()

                                        Dim gfxRef As Graphics = Graphics.FromImage(image:=Bmp)

                                        gfxRef.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                                        gfxRef.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                                        gfxRef.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                                        ' Offsets per position: "Middle" subtracts half the width,
                                        ' "Right" the full width, and "Bottom" the full height.
                                        ' For example, a Top Right anchor at x=800 with a 200-px
                                        ' watermark draws from x=600. A position name not listed
                                        ' here draws no picture watermark.
                                        Select Case WMLocRef

                                            Case "Top Left"
                                                gfxRef.DrawImage(WMImg, WMLoc.Width, WMLoc.Height, WMImg.Width, WMImg.Height)

                                            Case "Top Middle"
                                                Dim StartX As Single = WMLoc.Width - (WMImg.Width / 2)
                                                gfxRef.DrawImage(WMImg, StartX, WMLoc.Height, WMImg.Width, WMImg.Height)

                                            Case "Top Right"

                                                gfxRef.DrawImage(WMImg, WMLoc.Width - WMImg.Width, WMLoc.Height, WMImg.Width, WMImg.Height)

                                            Case "Bottom Left"
                                                Dim StartY As Single = WMLoc.Height - WMImg.Height
                                                gfxRef.DrawImage(WMImg, WMLoc.Width, StartY, WMImg.Width, WMImg.Height)

                                            Case "Bottom Middle"
                                                Dim StartX As Single = WMLoc.Width - (WMImg.Width / 2)
                                                Dim StartY As Single = WMLoc.Height - WMImg.Height
                                                gfxRef.DrawImage(WMImg, StartX, StartY, WMImg.Width, WMImg.Height)

                                            Case "Bottom Right"
                                                Dim StartX As Single = WMLoc.Width - WMImg.Width
                                                Dim StartY As Single = WMLoc.Height - WMImg.Height
                                                gfxRef.DrawImage(WMImg, StartX, StartY, WMImg.Width, WMImg.Height)

                                            Case "Center"
                                                Dim StartX As Single = WMLoc.Width - (WMImg.Width / 2)
                                                Dim StartY As Single = WMLoc.Height - (WMImg.Height / 2)

                                                gfxRef.DrawImage(WMImg, StartX, StartY, WMImg.Width, WMImg.Height)

                                        End Select
                                        ' Disposing the Graphics flushes nothing further. The
                                        ' drawing is already on Bmp, which is saved below.
                                        gfxRef.Dispose()
                                        WMImg.Dispose()

                                    End If

                                ElseIf RBtnWMText.Checked = True Or RBtnWMExif.Checked = True Then

                                    If RBtnWMExif.Checked = True Then

                                        ' For EXIF mode the text is rebuilt from the source
                                        ' image's metadata for every file. Otherwise WMText keeps
                                        ' the text set elsewhere on the form.
                                        WMText = GetExifData(ImgFile, ReqExifInfo)

                                    End If


                                    ' Empty text, including EXIF with no requested data, leaves
                                    ' the image unmarked.
                                    If WMText <> "" Then

                                        Dim WMLoc As Size = GetWMLocation(Bmp.Size, 1.0F)

                                        Dim gfxRef As Graphics = Graphics.FromImage(image:=Bmp)


                                        gfxRef.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                                        gfxRef.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                                        gfxRef.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                                        Dim WMbrush As Brush
                                        ' Both coordinates start at the anchor. The position Select
                                        ' below moves only the ones that depend on the text size.
                                        Dim StartX As Single = WMLoc.Width, StartY As Single = WMLoc.Height

                                        ' Obtained before the Try so the Finally can dispose it
                                        ' whichever branch draws.
                                        WMbrush = GetBrushForText()

                                        Try

                                            ' Both branches compute the same positions. The
                                            ' outline branch draws with DrawStringOutline and the
                                            ' font colour, and the other draws with WMbrush.
                                            ' MeasureString gives the rendered text box used for
                                            ' the offsets, and "Top Left" and any unknown position
                                            ' keep the anchor.
                                            If ChBxOutline.Checked = True Then
                                                Select Case WMLocRef

                                                    Case "Top Left"
                                                        StartX = WMLoc.Width
                                                        StartY = WMLoc.Height


                                                    Case "Top Middle"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)

                                                    Case "Top Right"
                                                        StartX = WMLoc.Width - gfxRef.MeasureString(WMText, WMTextFont).Width

                                                    Case "Bottom Left"
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Bottom Middle"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Bottom Right"
                                                        StartX = WMLoc.Width - gfxRef.MeasureString(WMText, WMTextFont).Width
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Center"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)
                                                        StartY = WMLoc.Height - (gfxRef.MeasureString(WMText, WMTextFont).Height / 2)

                                                End Select

                                                ' The outline path does not use WMbrush, but the
                                                ' brush is still released in the Finally.
                                                DrawStringOutline(gfxRef, WMText, WMTextFont, WMTextFontColor, False, StartX, StartY)


                                            Else

                                                Select Case WMLocRef

                                                    Case "Top Left"
                                                        StartX = WMLoc.Width
                                                        StartY = WMLoc.Height

                                                    Case "Top Middle"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)

                                                    Case "Top Right"
                                                        StartX = WMLoc.Width - gfxRef.MeasureString(WMText, WMTextFont).Width

                                                    Case "Bottom Left"
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Bottom Middle"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Bottom Right"
                                                        StartX = WMLoc.Width - gfxRef.MeasureString(WMText, WMTextFont).Width
                                                        StartY = WMLoc.Height - gfxRef.MeasureString(WMText, WMTextFont).Height

                                                    Case "Center"
                                                        StartX = WMLoc.Width - (gfxRef.MeasureString(WMText, WMTextFont).Width / 2)
                                                        StartY = WMLoc.Height - (gfxRef.MeasureString(WMText, WMTextFont).Height / 2)

                                                End Select

                                                gfxRef.DrawString(WMText, WMTextFont, WMbrush, StartX, StartY)

                                            End If
                                        Finally
                                            If WMbrush IsNot Nothing Then
                                                WMbrush.Dispose()
                                            End If
                                        End Try
                                        gfxRef.Dispose()
                                    End If

                                ElseIf RBtnNoWM.Checked = True Then
                                End If
                            End If


                            Dim ImageLoc As String
                            ' New_Location is the full output path including the original
                            ' extension. The rename and format steps below rewrite it piece by
                            ' piece.
                            ImageLoc = MyFile.Cells("New_Location").Value

                            Dim ImageName As String = MyFile.Cells("FileName").Value
                            ' InStrRev gives the 1-based start of the file name at the end of the
                            ' output path, or 0 if the name is absent. All rename arithmetic below
                            ' counts from it: ImgLoc - 1 is the length of the folder part.
                            Dim ImgLoc As Integer = InStrRev(ImageLoc, ImageName)
                            Dim LenExt As Integer = Len(ImageExt)

                            ' Strips the source extension by length (the Extension value is
                            ' appended again later only for "same format"). For example,
                            ' "C:\out\photo.jpg" with ".jpg" becomes "C:\out\photo".
                            ImageLoc = Microsoft.VisualBasic.Left(ImageLoc, Len(ImageLoc) - LenExt)

                            If Freeversion = False Then

                                If RBtnRenameNo.Checked = True Then

                                ElseIf RBtnRNBeg.Checked = True Then

                                    If RenameAddText <> "" Then
                                        ' Inserts the text just before the file name. With folder
                                        ' "C:\out\" (7 chars), ImgLoc is 8. Left(…,7) & text & the
                                        ' remaining name gives "C:\out\" & text & "photo".
                                        ImageLoc = Microsoft.VisualBasic.Left(ImageLoc, ImgLoc - 1) & RenameAddText & Microsoft.VisualBasic.Right(ImageLoc, Len(ImageLoc) - ImgLoc + 1)

                                    End If

                                ElseIf RBtnRNEnd.Checked = True Then

                                    If RenameAddText <> "" Then
                                        ImageLoc = ImageLoc & RenameAddText

                                    End If

                                ElseIf RBtnRNBetw.Checked = True Then

                                    If RenameAddText <> "" Then
                                        ' RenameAfter is the count of name characters to keep
                                        ' before the insert. For "C:\out\photo" (12 chars, ImgLoc
                                        ' 8) and RenameAfter 3, the check is 10 < 12, giving
                                        ' "C:\out\pho" & text & "to". If the count reaches the
                                        ' end, the text is appended.
                                        If ImgLoc - 1 + RenameAfter < Len(ImageLoc) Then

                                            ImageLoc = Microsoft.VisualBasic.Left(ImageLoc, ImgLoc - 1 + RenameAfter) & RenameAddText & Microsoft.VisualBasic.Right(ImageLoc, Len(ImageLoc) - ImgLoc + 1 - RenameAfter)

                                        Else
                                            ImageLoc = ImageLoc & RenameAddText

                                        End If
                                    End If

                                ElseIf RBtnRNRepl.Checked = True Then

                                    If RenameAddText <> "" Then
                                        ' Replaces RenameChars characters starting at the 1-based
                                        ' name position RenameStart. For "C:\out\photo", start 2
                                        ' and count 3 pass 7+3+2 <= 12, giving "C:\out\p" & text &
                                        ' "o". A run past the end keeps the head and drops the
                                        ' tail. A start past the end appends.
                                        If ImgLoc - 1 + RenameChars + RenameStart <= Len(ImageLoc) Then

                                            ImageLoc = Microsoft.VisualBasic.Left(ImageLoc, ImgLoc - 1 + RenameStart - 1) & RenameAddText & Microsoft.VisualBasic.Right(ImageLoc, Len(ImageLoc) - ImgLoc + 1 - RenameStart - RenameChars + 1)
                                        ElseIf ImgLoc - 1 + RenameStart <= Len(ImageLoc) Then
                                            ImageLoc = Microsoft.VisualBasic.Left(ImageLoc, ImgLoc - 1 + RenameStart - 1) & RenameAddText

                                        Else
                                            ImageLoc = ImageLoc & RenameAddText

                                        End If
                                    End If

                                End If

                            End If

                            ' Without compression the image is saved in the format of the chosen
                            ' extension, and "same format" keeps the source's.
                            Dim SaveFormat As Imaging.ImageFormat = ImgFile.RawFormat

                            ' The extension is appended after renaming, so inserted text never
                            ' lands after the extension. An unlisted value leaves the path without
                            ' an extension and the source format.
                            Select Case LCase(CmbxOutputFormat.Text)

                                Case ".jpg"
                                    ImageLoc = ImageLoc & ".jpg"
                                    SaveFormat = Imaging.ImageFormat.Jpeg

                                Case ".png"
                                    ImageLoc = ImageLoc & ".png"
                                    SaveFormat = Imaging.ImageFormat.Png

                                Case ".bmp"
                                    ImageLoc = ImageLoc & ".bmp"
                                    SaveFormat = Imaging.ImageFormat.Bmp

                                Case ".gif"
                                    ImageLoc = ImageLoc & ".gif"
                                    SaveFormat = Imaging.ImageFormat.Gif

                                Case ".tif"
                                    ImageLoc = ImageLoc & ".tif"
                                    SaveFormat = Imaging.ImageFormat.Tiff

                                Case "same format"
                                    ImageLoc = ImageLoc & MyFile.Cells("Extension").Value

                            End Select

                            Dim Pass As Boolean = False

                            ' With compression on, the save is delegated to CompressJPEGImage, and
                            ' the file counts only when it returns True. The SaveFormat chosen
                            ' above is not used on that path.
                            If ChBxCompress.Checked = True Then

                                If (CompressJPEGImage(Bmp, ImageLoc)) = True Then
                                    Pass = True

                                End If

                            Else
                                Bmp.Save(ImageLoc, SaveFormat)
                                Pass = True
                            End If


                            If Pass = True Then

                                Processed += 1
                                ProcessedCount = Processed

                                ' The first estimate comes after 3 files, then again at every
                                ' multiple of 10. ActualSpeed holds elapsed whole seconds, and the
                                ' estimate is remaining files times seconds per file. For example,
                                ' 3 files in 6 s with tot 33 gives 30 × 2 = 60 s, shown as
                                ' "00:01:00".
                                If Processed = 3 Then
                                    ActualSpeed = DateDiff(DateInterval.Second, StartTime, Now)

                                    EstimatedSec = (tot - Processed) * (ActualSpeed / Processed)
                                    BalanceDura = GetTime(EstimatedSec)

                                Else
                                    If (Processed / 10) = Math.Round(Processed / 10) Then

                                        ActualSpeed = DateDiff(DateInterval.Second, StartTime, Now)
                                        EstimatedSec = (tot - Processed) * (ActualSpeed / Processed)
                                        BalanceDura = GetTime(EstimatedSec)

                                    End If
                                End If
                            End If

                            'keep first output file name
                            If FirstPicture = Nothing Then
                                ' Holds the first output path computed and is not overwritten by
                                ' later files. It is recorded even when the save did not pass.
                                FirstPicture = ImageLoc
                            End If

                            ' Elapsed time is measured from st, not from StartTime, and is
                            ' refreshed after every file that reaches this point.
                            elap = Now - st

                            ElapsedSec = elap.TotalSeconds
                            ElapsedDura = GetTime(ElapsedSec)

                            ' Percentage of tot done. For example, 7 of 20 gives 35. The new path
                            ' is passed as UserState for the UI labels.
                            BackgroundWorker1.ReportProgress(Processed * 100 / tot, ImageLoc)

                            Bmp.Dispose()

                        End Using
                    Catch err As Exception
                    End Try

                End If
            End If

            ' Checked after every row, including inactive ones, so a cancel takes effect once the
            ' current file is finished.
            If BackgroundWorker1.CancellationPending Then
                Exit For

            End If

        Next

    End Sub


    ''' <summary>
    ''' Formats seconds as hh:mm:ss with two-digit zero padding. For example, 3725 gives 1 h, 2 min
    ''' and 5 s, returned as "01:02:05". From 100 hours up, the hour part simply has more digits.
    ''' </summary>
    Public Function GetTime(ByRef estimatedSec As Integer) As String

        Dim OutHour_Str As String

        Dim OutHour As Integer = Math.Floor(estimatedSec / 3600)

        Dim OutMin As Integer = Math.Floor((estimatedSec - (OutHour * 3600)) / 60)

        Dim OutSec As Integer = (estimatedSec - (OutHour * 3600)) - (OutMin * 60)

        Dim OutMin_Str As String
        Dim OutSec_Str As String

        If OutHour < 10 Then
            OutHour_Str = "0" & OutHour.ToString
        Else
            OutHour_Str = OutHour.ToString
        End If

        If OutMin < 10 Then
            OutMin_Str = "0" & OutMin.ToString
        Else
            OutMin_Str = OutMin.ToString
        End If

        If OutSec < 10 Then
            OutSec_Str = "0" & OutSec.ToString
        Else
            OutSec_Str = OutSec.ToString
        End If

        Return OutHour_Str & ":" & OutMin_Str & ":" & OutSec_Str

    End Function

    ''' <summary>
    ''' Raised on the UI thread by ReportProgress. It shows the elapsed time, remaining time and
    ''' count last written by DoWork, so the labels lag until the next report.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        ToolStripProgressBar2.Value = e.ProgressPercentage

        ToolStripProgressBar2.Invalidate() 'will repaint the progressbar

        ' UserState is the output path passed from DoWork.
        FrmPreview.LblSaveTo.Text = e.UserState.ToString
        FrmPreview.ToolStripStatusLabelFilePath.Text = e.UserState.ToString

        LblNewFilename.Text = e.UserState.ToString
        ToolStripStatusText1.Text = "Processing in Progress..."
        ToolStripProgressBar2.Visible = True

        LblElapsed.Text = ElapsedDura

        LblRemainingName.Visible = True
        LblDura.Text = BalanceDura

        LblProcessFilesCount.Text = ProcessedCount
    End Sub

    ''' <summary>
    ''' Runs after the loop ends, whether it finished or was cancelled. It restores the buttons and
    ''' clears the progress display before asking about the output folder.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        BtnProcess.Enabled = True
        BtnCancel.Enabled = False
        ToolStripStatusText1.Text = "Processing Completed!!!"

        ToolStripProgressBar2.Visible = False
        LblDura.Text = ""

        LblRemainingName.Visible = False

        FrmPreview.LblSaveTo.Text = "."
        LblNewFilename.Text = "."

        Dim Res As MsgBoxResult
        ' The overwrite count is added to the message only when it is non-zero.
        If OverwrittenCount = 0 Then
            Res = MsgBox("Processing Completed!!!" & vbCrLf & vbCrLf & GetPlurals("File", ProcessedCount) & " Processed. " & vbCrLf &
                                  vbCrLf & "Do you want to open the Output Folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, MyAppname)

        Else
            Res = MsgBox("Processing Completed!!!" & vbCrLf & vbCrLf & GetPlurals("File", ProcessedCount) & " Processed. " & GetPlurals("File", OverwrittenCount) & " overwirtten." & vbCrLf &
                                  vbCrLf & "Do you want to open the Output Folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, MyAppname)

        End If

        If Res = vbYes Then

            ' The folder is checked again because the text box may have been edited or the folder
            ' removed during the run.
            If Not Directory.Exists(TbxOutputFolder.Text) Then

                MsgBox("Invalid Output Folder", MsgBoxStyle.Critical, MyAppname)
            Else
                Process.Start(Me.TbxOutputFolder.Text)

            End If
        End If
        ' The lifetime total is kept in the stored settings and grows by this run's successful
        ' saves. A failure to store it is ignored.
        TillNowProcessed = TillNowProcessed + ProcessedCount
        Try

            SaveSetting(FunctionModule.MyAppname, "Class", "ProcessedCount", TillNowProcessed)

        Catch x As Exception 'file could be locked or access denied

        End Try


    End Sub

    ''' <summary>
    ''' Adds an "s" for any count other than 1, so 0 gives "0 Files" and 1 gives "1 File".
    ''' </summary>
    Private Function GetPlurals(ByRef str As String, Val As Integer) As String

        If Val = 1 Then
            Return Val & " " & str
        Else
            Return Val & " " & str & "s"
        End If

    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click

        ' Only sets CancellationPending. DoWork sees it after the current row, and
        ' RunWorkerCompleted then runs as usual.
        BackgroundWorker1.CancelAsync()

    End Sub

End Class
