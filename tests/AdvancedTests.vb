''' <summary>
''' The Advanced tab (watermark, rename, crop, reset), the data view and the trial's effect on
''' processing, through FormM as the program joins it, reading the saved outputs.
''' </summary>
Public Class AdvancedTests

    ''' <summary>
    ''' FormM on a folder holding one white 300x200 image, kept at its size and saved uncompressed.
    ''' </summary>
    Private Shared Function OnWhiteImage(ByRef out As String, Optional tags As Dictionary(Of Integer, String) = Nothing) As FormM
        ' The source and output folders are separate, so each run's result can be read back by the
        ' same name, a.jpg, from out. The caller gets that folder through the ByRef parameter.
        Dim src = NewFolder()
        out = NewFolder()
        ' Tags are only written when a caller passes them. The photo-property test uses this to
        ' give one image a Make tag and leave the other without it.
        MakeImage(Path.Combine(src, "a.jpg"), 300, 200, Color.White, tags)
        Dim f = ShowFormM()
        f.TbxFolderPath.Text = src
        f.TbxOutputFolder.Text = out
        ' Keeping the 300x200 size means every rectangle the tests count pixels in is in the
        ' source image's own coordinates.
        f.CmBxSelectSize.Text = "Same Size"
        f.ChBxCompress.Checked = False
        Return f
    End Function

    ''' <summary>
    ''' Selects the Advanced tab and presets the font dialog. It then clicks the given font button
    ''' while the dialog is answered with OK. The red colour is what IsRed later counts, and the
    ''' large bold font gives the text enough pixels to pass the "more than 100" checks.
    ''' </summary>
    Private Shared Sub ChooseFont(f As FormM, button As Button)
        f.TabMain.SelectTab("TabAdvanced")
        f.FontDialog1.Font = New Font(FontFamily.GenericSansSerif, 28, FontStyle.Bold)
        f.FontDialog1.Color = Color.Red
        Answering(Sub() button.PerformClick(), DialogResult.OK)
    End Sub

    ''' <summary>
    ''' These are two opposite quadrants of the 300x200 image, each 150 by 100. Red in one and none
    ''' in the other shows which corner the watermark was anchored to.
    ''' </summary>
    Private Shared ReadOnly TopLeft As New Rectangle(0, 0, 150, 100), BottomRight As New Rectangle(150, 100, 150, 100)

    <Fact>
    Public Sub TextWatermarkLandsAtItsReferenceAndOutlineDrawsLess()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnWhiteImage(out)
                   f.RBtnWMText.Checked = True
                   f.TBxWMText.Text = "HELLO"
                   ChooseFont(f, f.BtnFont)
                   Dim result = Path.Combine(out, "a.jpg")
                   StartProcess(f)
                   ' On a freshly shown form, the text lands only in the top-left quadrant.
                   Assert.True(CountPixels(result, AddressOf IsRed, TopLeft) > 100)
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, BottomRight))
                   ' A reference typed after the offsets were set keeps them.
                   f.NUDWMLocY.Value = 100
                   ' Type enters the reference as typed input, unlike the plain Text assignments
                   ' used elsewhere in this test.
                   Type(f.CmBxWMLocRef, "Top Middle")
                   StartProcess(f)
                   ' With "Top Middle" and a Y offset of 100, the whole top half stays white. The
                   ' red appears in the centred band from x 75 to 225 below it.
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, New Rectangle(0, 0, 300, 100)))
                   Assert.True(CountPixels(result, AddressOf IsRed, New Rectangle(75, 100, 150, 100)) > 100)
                   f.CmBxWMLocRef.Text = "Bottom Right"
                   StartProcess(f)
                   ' The filled-text count is kept as the baseline that the outlined run must stay
                   ' below.
                   Dim filled = CountPixels(result, AddressOf IsRed, BottomRight)
                   Assert.True(filled > 100)
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, TopLeft))
                   f.ChBxOutline.Checked = True
                   StartProcess(f)
                   ' An outline draws some red but fewer pixels than the filled text, hence the
                   ' range of 1 to filled - 1.
                   Assert.InRange(CountPixels(result, AddressOf IsRed, BottomRight), 1, filled - 1)
                   f.CmBxWMLocRef.Text = "Top Left"
                   f.NUDWMLocX.Value = 150
                   ' X is set to 150 under "Top Left", then "Bottom Left" is typed. The checks
                   ' show the offset survives: red appears in the bottom-right quadrant and none
                   ' in the left half.
                   Type(f.CmBxWMLocRef, "Bottom Left")
                   StartProcess(f)
                   Assert.True(CountPixels(result, AddressOf IsRed, BottomRight) > 0)
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, New Rectangle(0, 0, 150, 200)))
               End Sub)
    End Sub

    <Fact>
    Public Sub PictureWatermarkIsScaledToItsLimit()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnWhiteImage(out)
                   Dim other = NewFolder()
                   Dim logo = MakeImage(Path.Combine(other, "logo.png"), 100, 50, Color.Red)
                   Dim notes = Path.Combine(other, "logo.txt")
                   File.WriteAllText(notes, "no picture")
                   ' pickNotes answers the open-file dialog by choosing the text file, which is
                   ' not a picture.
                   Dim pickNotes = Choose(f.OpenFileDialog1, notes)
                   ' Checking the picture option opens the file dialog. This answer function
                   ' confirms the format-error message with OK and passes every other window to
                   ' pickNotes. The messages shown come back in refused.
                   Dim refused = Answering(Sub() f.RBtnWMPicture.Checked = True,
                                           Function(w, text) If(text.StartsWith("The selected file"), DialogResult.OK, pickNotes(w, text)))
                   Assert.Equal("The selected file is not a valid format!!!", refused.Last())
                   ' After the refusal the option falls back to no watermark, and processing still
                   ' writes exactly one file.
                   Assert.True(f.RBtnNoWM.Checked)
                   Assert.Contains("1 File Processed.", StartProcess(f).Single())
                   Answering(Sub() f.RBtnWMPicture.Checked = True, Choose(f.OpenFileDialog1, logo))
                   Assert.Equal(logo, f.LblWMPictureFile.Text)
                   ' A limit of 50 scales the 100x50 logo to 50x25, keeping its 2:1 ratio. That is
                   ' 1250 pixels, and the range allows for edge pixels that fail IsRed.
                   f.NUDWMSizMax.Value = 50
                   Dim result = Path.Combine(out, "a.jpg")
                   StartProcess(f)
                   Assert.InRange(CountPixels(result, AddressOf IsRed, New Rectangle(0, 0, 50, 25)), 1150, 1250)
                   ' The whole-image count equals the corner count, so no red lands outside the
                   ' scaled logo.
                   Assert.Equal(CountPixels(result, AddressOf IsRed, New Rectangle(0, 0, 50, 25)), CountPixels(result, AddressOf IsRed))
                   f.CmBxWMLocUnit.Text = "Percentage"
                   f.CmBxWMLocRef.Text = "Bottom Right"
                   f.NUDWMSizMax.Value = 50
                   StartProcess(f)
                   ' In Percentage units from Bottom Right, the checks expect the logo to nearly
                   ' fill the 100x50 bottom-right corner, 4800 to 5000 of its 5000 pixels.
                   Assert.InRange(CountPixels(result, AddressOf IsRed, New Rectangle(200, 150, 100, 50)), 4800, 5000)
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, TopLeft))
               End Sub)
    End Sub

    <Fact>
    Public Sub PhotoPropertyWatermarkOnlyWhereThePropertyIs()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   ' Tag 271 is the EXIF Make tag. Only a.jpg carries it; b.jpg below has no tags.
                   Dim f = OnWhiteImage(out, New Dictionary(Of Integer, String) From {{271, "Acme"}})
                   MakeImage(Path.Combine(f.TbxFolderPath.Text, "b.jpg"), 300, 200, Color.White)
                   f.RBtnWMExif.Checked = True
                   f.CmBxWMExif.Text = "Camera Make"
                   ' The photo-property watermark takes its font from BtnFont2, not BtnFont.
                   ChooseFont(f, f.BtnFont2)
                   StartProcess(f)
                   Assert.True(CountPixels(Path.Combine(out, "a.jpg"), AddressOf IsRed) > 100)
                   ' b.jpg has no Make value, so nothing is drawn on it.
                   Assert.Equal(0, CountPixels(Path.Combine(out, "b.jpg"), AddressOf IsRed))
               End Sub)
    End Sub

    <Fact>
    Public Sub LocationPreviewDrawsTheWatermark()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   f.RBtnWMText.Checked = True
                   f.TBxWMText.Text = "HELLO"
                   ChooseFont(f, f.BtnFont)
                   f.TabControl1.SelectTab("TabPageLoc")
                   ' The preview shows no red before the offset changes. Setting X to 20 makes red
                   ' appear in it.
                   Assert.Equal(0, CountPixels(OnScreen(f.PBxSamplePreview), AddressOf IsRed))
                   f.NUDWMLocX.Value = 20
                   Assert.True(CountPixels(OnScreen(f.PBxSamplePreview), AddressOf IsRed) > 20)
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameAddsOrReplacesTextAndRefusesBadCharacters()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnWhiteImage(out)
                   ' The file is renamed to photo.jpg to give the position-based modes a name long
                   ' enough to cut into.
                   File.Move(Path.Combine(f.TbxFolderPath.Text, "a.jpg"), Path.Combine(f.TbxFolderPath.Text, "photo.jpg"))
                   Dim modes = {f.RBtnRNBeg, f.RBtnRNEnd, f.RBtnRNBetw, f.RBtnRNRepl}, texts = {"new_", "_x", "-", "X"}
                   ' Insert after 2 characters gives "ph" + "-" + "oto". Replace from position 2
                   ' for 3 characters swaps "hot" for "X", giving "pXo". So the replace start
                   ' counts from 1.
                   f.NUDRenameBetAft.Value = 2
                   f.NUDReplStart.Value = 2
                   f.NUDReplChar.Value = 3
                   ' Each mode's run writes a differently named file into out, so all four results
                   ' sit side by side after the loop.
                   For i = 0 To 3
                       modes(i).Checked = True
                       f.TbxRenameTxt.Text = texts(i)
                       StartProcess(f)
                   Next
                   Assert.Equal({"new_photo.jpg", "ph-oto.jpg", "photo_x.jpg", "pXo.jpg"}, Directory.GetFiles(out).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
                   ' Typing a "/" shows this one message. The text box is then cut back to the
                   ' part before the bad character.
                   Assert.Equal({"This Character ""/"" is not allowed!!!"}, Answering(Sub() f.TbxRenameTxt.Text = "ab/cd", DialogResult.OK))
                   Assert.Equal("ab", f.TbxRenameTxt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CropByValuesTakesTheRightPlace()
        Ui.Run(Sub()
                   Dim out As String = Nothing
                   Dim f = OnWhiteImage(out)
                   ' The source is overwritten with a left-red, right-blue image, saved as PNG
                   ' despite its .jpg name. The colour boundary is at x = 150.
                   Using halves As New Bitmap(300, 200)
                       Using g = Graphics.FromImage(halves)
                           g.Clear(Color.Red)
                           g.FillRectangle(Brushes.Blue, 150, 0, 150, 200)
                       End Using
                       halves.Save(Path.Combine(f.TbxFolderPath.Text, "a.jpg"), Imaging.ImageFormat.Png)
                   End Using
                   f.ChBxCropImage.Checked = True
                   f.CmBxCropUnit.Text = "Pixels"
                   f.CmBxCropRef.Text = "Top Left"
                   ' In pixels from the top left, the crop covers x 140 to 160 and y 10 to 40,
                   ' straddling the boundary. Its first 10 columns are red (10 x 30 = 300) and the
                   ' next 10 blue.
                   f.NUDCropX.Value = 140
                   f.NUDCropY.Value = 10
                   f.NUDCropWidth.Value = 20
                   f.NUDCropHeight.Value = 30
                   Dim result = Path.Combine(out, "a.jpg")
                   StartProcess(f)
                   Assert.Equal(New Size(20, 30), SizeOf(result))
                   Assert.Equal(300, CountPixels(result, AddressOf IsRed, New Rectangle(0, 0, 10, 30)))
                   Assert.Equal(0, CountPixels(result, AddressOf IsRed, New Rectangle(10, 0, 10, 30)))
                   f.CmBxCropUnit.Text = "Percentage"
                   f.CmBxCropRef.Text = "Bottom Left"
                   f.NUDCropWidth.Value = 60
                   ' In percent, 60 of 300 = 180 wide and 25 of 200 = 50 high. A red count of 150
                   ' x 50 means all 150 red columns fall inside the crop.
                   f.NUDCropHeight.Value = 25
                   StartProcess(f)
                   Assert.Equal(New Size(180, 50), SizeOf(result))
                   Assert.Equal(150 * 50, CountPixels(result, AddressOf IsRed))
                   f.TabMain.SelectTab("TabAdvanced")
                   f.TabControl2.SelectTab("TabPageCrop")
                   ' The result of this first capture is discarded; only the capture after the
                   ' height change is counted.
                   OnScreen(f.PBxCropWindow)
                   f.NUDCropHeight.Value = 26
                   ' The check counts pixels low in both red and green, such as blue or darkened
                   ' ones.
                   Assert.True(CountPixels(OnScreen(f.PBxCropWindow), Function(c) c.R < 80 AndAlso c.G < 80) > 50)
               End Sub)
    End Sub

    <Fact>
    Public Sub DraggingOnTheCropWindowSetsTheCrop()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   f.TabMain.SelectTab("TabAdvanced")
                   f.TabControl2.SelectTab("TabPageCrop")
                   f.ChBxCropImage.Checked = True
                   ' Raise calls the picture box's protected mouse handlers by name. The press is
                   ' at (20, 30) and the release at (60, 60), a 40 by 30 drag.
                   Raise(f.PBxCropWindow, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 30, 0))
                   ' Messages are pumped for 300 ms so that time passes between the press and the
                   ' release.
                   Dim until = Now.AddMilliseconds(300)
                   Do While Now < until
                       Application.DoEvents()
                   Loop
                   Raise(f.PBxCropWindow, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 60, 0))
                   ' Waits up to 5 s for Timer1 to stop after the release, then requires that it
                   ' did stop.
                   until = Now.AddSeconds(5)
                   Do While f.Timer1.Enabled AndAlso Now < until
                       Application.DoEvents()
                   Loop
                   Assert.False(f.Timer1.Enabled)
                   ' The drag switches the crop to the top-left reference and pixel units.
                   Assert.Equal({"Top Left", "Pixels"}, {f.CmBxCropRef.Text, f.CmBxCropUnit.Text})
                   ' 40 x 30 pixels of the crop window, at SelectedSize (1024) / its width image pixels each.
                   Assert.Equal({CDec(40 * 1024 / f.PBxCropWindow.Width), CDec(30 * 1024 / f.PBxCropWindow.Width)}, {f.NUDCropWidth.Value, f.NUDCropHeight.Value})
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetPutsTheDefaultsBackOnlyOnYes()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   f.RBtnWMText.Checked = True
                   f.TBxWMText.Text = "HELLO"
                   f.NUDWMTransp.Value = 40
                   f.RBtnRNEnd.Checked = True
                   f.TbxRenameTxt.Text = "_x"
                   f.CmBxCropUnit.Text = "Pixels"
                   f.TabMain.SelectTab("TabAdvanced")
                   ' The snapshot includes CmBxWMLocRef, which this test never sets, so the
                   ' reset's change to it is checked as well.
                   Dim state = Function() {f.RBtnWMText.Checked, f.TBxWMText.Text, f.NUDWMTransp.Value, f.RBtnRNEnd.Checked, f.TbxRenameTxt.Text, f.CmBxCropUnit.Text, f.CmBxWMLocRef.Text}
                   Dim before = state()
                   ' Answering No leaves every captured value as it was.
                   Assert.Equal({"Do you want to reset all the advanced settings to Default configuration?"}, Answering(Sub() f.BtnReset.PerformClick(), DialogResult.No))
                   Assert.Equal(before, state())
                   Answering(Sub() f.BtnReset.PerformClick(), DialogResult.Yes)
                   ' The defaults are: no watermark text, transparency 100 (a Decimal, hence
                   ' 100D), crop unit Percentage and reference Bottom Right.
                   Assert.Equal({False, "", 100D, False, "", "Percentage", "Bottom Right"}, state())
                   Assert.True(f.RBtnNoWM.Checked AndAlso f.RBtnRenameNo.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub PhotoPropertiesAreListedInTheDataView()
        Ui.Run(Sub()
                   Dim file = MakeImage(Path.Combine(NewFolder(), "a.jpg"), 30, 20, tags:=New Dictionary(Of Integer, String) From {{271, "Acme"}, {306, "2026:05:04 10:11:12"}})
                   Using img = Image.FromFile(file)
                       Dim ids As Integer() = Nothing
                       ' The answer function reads the ID column of the data view's DataTable
                       ' while the window is open, then closes it with OK.
                       Answering(Sub() DisplayExifData(img),
                                 Function(w, text)
                                     ids = CType(CType(w, FormViewData).DGVFiles.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))).ToArray()
                                     Return DialogResult.OK
                                 End Function)
                       ' There is one row per property, in the same order as PropertyIdList.
                       Assert.Equal(img.PropertyIdList, ids)
                       Assert.Contains(271, ids)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredTrialOnlyResizes()
        ' Each case runs in its own Ui.Run with a freshly shown form.
        For Each expired In {False, True}
            Ui.Run(Sub()
                       If expired Then
                           ' Puts the trial into the state the expired case tests, before the form
                           ' is shown.
                           TrialBegun(197, 1)
                       End If
                       Dim out As String = Nothing
                       Dim f = OnWhiteImage(out)
                       f.RBtnWMText.Checked = True
                       f.TBxWMText.Text = "HELLO"
                       ChooseFont(f, f.BtnFont)
                       StartProcess(f)
                       ' The output file is still written in both cases; when expired it carries
                       ' no red text.
                       Assert.Equal(expired, CountPixels(Path.Combine(out, "a.jpg"), AddressOf IsRed) = 0)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub RulesOfLocationSizeCropExifAndBrush()
        ' These shared fields are set directly, with no form, and the location functions below
        ' read them.
        WMLocX = 10 : WMLocY = 20 : CropLocX = 10 : CropLocY = 20
        Dim img As New Size(800, 600)
        Dim at = Function(ref As String, unit As String, factor As Single)
                     WMLocRef = ref : WMLocUnit = unit
                     Return GetWMLocation(img, factor)
                 End Function
        ' A factor of 0.5 halves the pixel offsets, so (10, 20) becomes (5, 10).
        Assert.Equal(New Size(5, 10), at("Top Left", "Pixels", 0.5F))
        ' In pixels, right and bottom anchors subtract the offset from the edge, for example 800 -
        ' 10 = 790 and 600 - 20 = 580. Middle anchors use 400 on their centred axis, Center is
        ' (400, 300) ignoring both offsets, and an unknown reference gives (0, 0).
        Assert.Equal({New Size(790, 20), New Size(10, 580), New Size(400, 580), New Size(790, 580), New Size(400, 300), New Size(400, 20), New Size(0, 0)},
                     {"Top Right", "Bottom Left", "Bottom Middle", "Bottom Right", "Center", "Top Middle", "Nowhere"}.Select(Function(r) at(r, "Pixels", 1)))
        ' In percent, the offsets are 10% of 800 = 80 and 20% of 600 = 120, so right is 720 and
        ' bottom 480. Middle anchors and Center sit at 400 and 300.
        Assert.Equal({New Size(80, 120), New Size(400, 120), New Size(720, 120), New Size(80, 480), New Size(400, 480), New Size(720, 480), New Size(400, 300)},
                     {"Top Left", "Top Middle", "Top Right", "Bottom Left", "Bottom Middle", "Bottom Right", "Center"}.Select(Function(r) at(r, "Percentage", 1)))
        Dim crop = Function(ref As String, unit As String)
                       CropLocRef = ref : CropLocUnit = unit
                       Return GetCropLocation(img, 0.5F)
                   End Function
        ' For the crop, pixel offsets are halved by the factor: 800 - 5 = 795 and 600 - 10 = 590.
        Assert.Equal({New Size(5, 10), New Size(795, 10), New Size(400, 300), New Size(5, 590), New Size(795, 590)},
                     {"Top Left", "Top Right", "Center", "Bottom Left", "Bottom Right"}.Select(Function(r) crop(r, "Pixels")))
        ' Percentage ignores the factor. Center here is the middle minus the offsets, 400 - 80 and
        ' 300 - 120. "Top Middle" is not a crop reference and gives (0, 0).
        Assert.Equal({New Size(80, 120), New Size(720, 120), New Size(320, 180), New Size(80, 480), New Size(720, 480), New Size(0, 0)},
                     {"Top Left", "Top Right", "Center", "Bottom Left", "Bottom Right", "Top Middle"}.Select(Function(r) crop(r, "Percentage")))
        Using halves As New Bitmap(200, 100)
            Using g = Graphics.FromImage(halves)
                g.Clear(Color.Red)
                g.FillRectangle(Brushes.Blue, 100, 0, 100, 100)
            End Using
            ' With "Center", the 20-wide crop is centred on x = 100, covering 90 to 110. Its
            ' column 9 is therefore red and column 10 blue.
            Dim middle = CType(CropImage(halves, New Size(20, 10), New Size(100, 50), "Center"), Bitmap)
            Assert.Equal({Color.Red.ToArgb, Color.Blue.ToArgb}, {middle.GetPixel(9, 5).ToArgb, middle.GetPixel(10, 5).ToArgb})
        End Using
        Dim file = MakeImage(Path.Combine(NewFolder(), "a.jpg"), 30, 20, tags:=New Dictionary(Of Integer, String) From {{271, "Acme"}, {306, "2026:05:04 10:11:12"}})
        Using tagged = Image.FromFile(file), plain = Image.FromFile(MakeImage(Path.Combine(NewFolder(), "b.bmp"), 30, 20))
            ' Date Taken keeps only the part of tag 306 before the space. Dimension reports the
            ' image size for a tagged image, and a missing tag or unknown name yields "".
            Assert.Equal({"Acme", "2026:05:04", "2026:05:04 10:11:12", "30x20", "", ""},
                         {"Camera Make", "Date Taken", "Date & Time Taken", "Dimension", "Copyright", "Unknown"}.Select(Function(info) GetExifData(tagged, info)))
            ' The untagged bmp yields "" even for Dimension.
            Assert.Equal("", GetExifData(plain, "Dimension"))
        End Using
        WMTransp = 50 : WMTextFontColor = Color.Red
        Using b = CType(GetBrushForText(), SolidBrush)
            ' A transparency of 50 becomes alpha 128, half of 255 rounded up from 127.5.
            Assert.Equal(Color.FromArgb(128, Color.Red), b.Color)
        End Using
    End Sub

    <Fact>
    Public Sub CropSizeFollowsTheUnit()
        Ui.Run(Sub()
                   Dim f = ShowFormM()
                   f.CmBxCropUnit.Text = "Pixels"
                   f.NUDCropWidth.Value = 40
                   f.NUDCropHeight.Value = 30
                   ' The shared CropLocUnit, not the combo box (which stays on "Pixels"), selects
                   ' the branch. In pixels, 40x30 times 0.5 is 20x15; in percent, 40% of 800 = 320
                   ' and 30% of 600 = 180.
                   CropLocUnit = "Pixels"
                   Assert.Equal(New Size(20, 15), f.GetCropSize(New Size(800, 600), 0.5F))
                   CropLocUnit = "Percentage"
                   Assert.Equal(New Size(320, 180), f.GetCropSize(New Size(800, 600), 1))
               End Sub)
    End Sub

End Class
