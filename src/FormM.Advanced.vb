' Event handlers behind the main form's advanced settings: watermark, crop, rename, source
' selection and file filters. Radio buttons and combo boxes switch dependent controls on or off
' and call WriteTextPreview, RedrawPreview or RedrawCropPreview to refresh the previews. The unit
' combos change the ranges of the related NumericUpDown controls. A crop drag runs as follows: the
' mouse-down handler records a screen point and starts Timer1, each tick calls DrawCropRectangle
' with the live cursor, and once the mouse-up point is recorded the last tick draws the final
' rectangle. State is shared through MouseDownLoc, MouseUpLoc and the font and color held by
' FontDialog1.
Imports System.IO

Partial Public Class FormM
    Inherits System.Windows.Forms.Form

#Region "Reset Button, Progress BAR TEXT, Medium TEXT SAMPLE"
    ''' <summary>
    ''' Only Yes changes anything. Location and maximum size go to whatever Minimum SetXYValuesMax
    ''' last set, which is 50 in Pixels mode and 10 otherwise for the size. Each Value assignment
    ''' raises its ValueChanged handler, so the preview is redrawn several times during a reset.
    ''' </summary>
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click

        Dim ResetSettings As MsgBoxResult = MsgBox("Do you want to reset all the advanced settings to Default configuration?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Settings")
        Select Case ResetSettings
            Case MsgBoxResult.Cancel

            Case MsgBoxResult.No

            Case MsgBoxResult.Yes
                NUDWMLocX.Value = NUDWMLocX.Minimum
                NUDWMLocY.Value = NUDWMLocY.Minimum
                NUDWMSizMax.Value = NUDWMSizMax.Minimum
                NUDWMTransp.Value = 100
                TBxWMText.Text = ""
                CmBxWMExif.Text = ""
                CmBxWMLocRef.Text = "Bottom Right"
                CmBxWMLocUnit.Text = "Pixels"
                LblWMPictureFile.Text = ""
                LblWMTextSample.Text = ""
                ' Checking RBtnNoWM raises its CheckedChanged, which runs WriteTextPreview and
                ' copies FontDialog1's font and color onto the sample. The two lines after it must
                ' stay below it to override that with the default look. FontDialog1 itself keeps
                ' its font, so the next WriteTextPreview brings it back.
                RBtnNoWM.Checked = True
                LblWMTextSample.Font = System.Drawing.SystemFonts.DefaultFont
                LblWMTextSample.ForeColor = Color.Black
                NUDRenameBetAft.Value = 1
                NUDReplChar.Value = 1
                NUDReplStart.Value = 1
                TbxRenameTxt.Text = ""
                RBtnRenameNo.Checked = True
                NUDCropHeight.Value = 100
                NUDCropWidth.Value = 100
                NUDCropX.Value = 0
                NUDCropY.Value = 0
                CmBxCropUnit.Text = "Percentage"
        End Select
    End Sub

    ''' <summary>
    ''' Both font buttons share this handler. The chosen font and color stay stored in FontDialog1,
    ''' where WriteTextPreview reads them, so the sample changes only on OK.
    ''' </summary>
    Private Sub BtnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFont.Click, BtnFont2.Click
        Dim fresult As DialogResult = FontDialog1.ShowDialog()

        'Fine we got the font so let's use it   
        If fresult = DialogResult.OK Then
            WriteTextPreview()
        End If
    End Sub

    ''' <summary>
    ''' Picks the sample text for the current watermark mode, then always copies FontDialog1's font
    ''' and color onto the label. If Exif is checked with no property chosen, the remaining branches
    ''' are tried instead; when none of them matches, the label keeps its previous text.
    ''' </summary>
    Public Sub WriteTextPreview()
        If RBtnWMExif.Checked = True And Not CmBxWMExif.Text = "" Then
            ' A fixed sample string is shown here, because no image property value is read in this
            ' method.
            LblWMTextSample.Text = "AaBbYyZz"

        ElseIf RBtnWMText.Checked = True Then
            LblWMTextSample.Text = TBxWMText.Text

        ElseIf RBtnWMPicture.Checked = True Then
            LblWMTextSample.Text = ""
        ElseIf RBtnNoWM.Checked = True Then
            LblWMTextSample.Text = ""
        End If
        Dim selectedfont As Font = FontDialog1.Font
        ' Builds a separate Font from the name, size and style, so the label does not hold the
        ' dialog's own Font object.
        LblWMTextSample.Font = New Font(selectedfont.Name, selectedfont.Size, selectedfont.Style)
        LblWMTextSample.ForeColor = FontDialog1.Color
    End Sub
#End Region
#Region "Advance Controls"
    ''' <summary>
    ''' Paints each tab header. The text is indented 6 px and centred vertically as Top + (Height −
    ''' text height) / 2. For example, Top 2, Height 20 and a 13 px text give 5.5, which becomes 6
    ''' when stored in the Integer y.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        Dim x As Integer
        Dim y As Integer

        ' Make a reference to the tab control being used.
        Dim tc As TabControl = sender

        ' Get the graphics object to use for drawing.
        Dim g As Graphics = e.Graphics

        ' Find out how much space we have for the text.
        Dim tab_text As String = tc.TabPages(e.Index).Text
        Dim sz As SizeF = g.MeasureString(tab_text, tc.Font)

        x = e.Bounds.Left + 6
        y = e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2

        ' Draw the background.

        If TabControl1.SelectedIndex = e.Index Then
            ' The selected tab gets a white fill. The transparent fill on the others paints
            ' nothing, so their existing background shows through.
            g.FillRectangle(Brushes.White, e.Bounds)

        Else
            g.FillRectangle(Brushes.Transparent, e.Bounds)
        End If
        ' Draw the tab header text.
        g.DrawString(tab_text, tc.Font, Brushes.Black, x, y)
    End Sub

    ''' <summary>
    ''' Checking the picture option opens the file dialog at once. If the user cancels or picks an
    ''' unsupported file while no picture was loaded before, OpenWMPicture switches back to
    ''' RBtnNoWM.
    ''' </summary>
    Private Sub RBtnWMPicture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnWMPicture.CheckedChanged
        If RBtnWMPicture.Checked Then
            OpenWMPicture()
            LblWMPictureFile.Enabled = True
        Else
            LblWMPictureFile.Enabled = False
        End If
    End Sub

    Private Sub OpenWMPicture()
        Dim FileName As String
        Dim PicFormValid As Boolean = False
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "Picture File's (*.bmp,*.png,*.jpg,*.gif,*.tif)|*.png;*.bmp;*.jpg;*.gif;*.tif|All files (*.*)|*.*"
        Select Case OpenFileDialog1.ShowDialog()
            Case DialogResult.OK
                ' The format is judged only by the last four characters, lowercased, because "All
                ' files" can also be picked. For example, "Logo.PNG" gives ".png" and is accepted,
                ' while "photo.jpeg" gives "jpeg" and is rejected.
                Dim ext_pic As String = LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.SafeFileName, 4))
                If ext_pic = ".jpg" Then
                    PicFormValid = True
                ElseIf ext_pic = ".png" Then
                    PicFormValid = True
                ElseIf ext_pic = ".bmp" Then
                    PicFormValid = True
                ElseIf ext_pic = ".gif" Then
                    PicFormValid = True
                ElseIf ext_pic = ".tif" Then
                    PicFormValid = True
                Else
                    PicFormValid = False
                End If

                If PicFormValid = True Then
                    FileName = OpenFileDialog1.FileName
                    LblWMPictureFile.Text = FileName
                    RBtnWMPicture.Checked = True
                    LblWMPictureFile.Enabled = True

                    ' The thumbnail is scaled to the PictureBox's current size through
                    ' ResizeImage. The label keeps the full path.
                    Dim newHeightSize As New Size(PBxWMSelImage.Width, PBxWMSelImage.Height)
                    PBxWMSelImage.Image = ResizeImage(Image.FromFile(FileName), newHeightSize, True)
                Else
                    MsgBox("The selected file is not a valid format!!!", MsgBoxStyle.Critical, MyAppname)
                    ' An empty label, or one showing ".", counts as no picture yet. Only then does
                    ' the mode fall back to no watermark, so an earlier valid picture stays
                    ' selected.
                    If LblWMPictureFile.Text = "." Or LblWMPictureFile.Text = "" Then
                        RBtnNoWM.Checked = True
                    End If
                End If

            Case DialogResult.Cancel
                If LblWMPictureFile.Text = "." Or LblWMPictureFile.Text = "" Then
                    RBtnNoWM.Checked = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Live updates happen only in text mode; other modes set the sample through WriteTextPreview.
    ''' </summary>
    Private Sub TBxWMText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBxWMText.TextChanged

        If RBtnWMText.Checked Then
            LblWMTextSample.Text = TBxWMText.Text
        End If
    End Sub

    Private Sub NUDWMLocX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDWMLocX.ValueChanged
        RedrawPreview()
    End Sub

    Private Sub NUDWMLocY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDWMLocY.ValueChanged
        RedrawPreview()
    End Sub

    Private Sub NUDWMSizMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDWMSizMax.ValueChanged
        RedrawPreview()
    End Sub

    Private Sub NUDWMTransp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDWMTransp.ValueChanged
        RedrawPreview()
    End Sub

    ''' <summary>
    ''' EnableDisableControls runs first, so any reset of X and Y to their minimum is done before
    ''' the final redraw.
    ''' </summary>
    Private Sub CmBxWMLocRef_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmBxWMLocRef.SelectedIndexChanged
        EnableDisableControls()
        RedrawPreview()
    End Sub

    ''' <summary>
    ''' The ranges and clamps are applied before redrawing, so the preview never sees a value beyond
    ''' the new unit's maximum.
    ''' </summary>
    Private Sub CmBxWMLocUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmBxWMLocUnit.SelectedIndexChanged
        SetXYValuesMax()
        RedrawPreview()
    End Sub

    ''' <summary>
    ''' Pixels allows up to 2000 with a size of at least 50; the other unit allows up to 100 with a
    ''' size of at least 10. Values are not converted between units. For example, an X of 40 stays
    ''' 40 after switching, and a size of 30 is raised to 50 by the new Minimum when switching to
    ''' Pixels.
    ''' </summary>
    Private Sub SetXYValuesMax()
        If CmBxWMLocUnit.Text = "Pixels" Then
            NUDWMLocX.Maximum = 2000
            NUDWMLocY.Maximum = 2000
            NUDWMSizMax.Maximum = 2000
            NUDWMSizMax.Minimum = 50
        Else
            NUDWMSizMax.Minimum = 10
            NUDWMLocX.Maximum = 100
            NUDWMLocY.Maximum = 100
            NUDWMSizMax.Maximum = 100
            If NUDWMLocX.Value > 100 Then
                NUDWMLocX.Value = 100
            End If
            If NUDWMLocY.Value > 100 Then
                NUDWMLocY.Value = 100
            End If
            If NUDWMSizMax.Value > 100 Then
                NUDWMSizMax.Value = 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Crop version of the same switch: Pixels allows up to 5000, otherwise up to 100. The minimums
    ''' are left unchanged.
    ''' </summary>
    Private Sub SetXYValuesMaxCrop()
        If CmBxCropUnit.Text = "Pixels" Then
            NUDCropX.Maximum = 5000
            NUDCropY.Maximum = 5000
            NUDCropWidth.Maximum = 5000
            NUDCropHeight.Maximum = 5000
        Else
            NUDCropX.Maximum = 100
            NUDCropY.Maximum = 100
            NUDCropWidth.Maximum = 100
            NUDCropHeight.Maximum = 100
            If NUDCropX.Value > 100 Then
                NUDCropX.Value = 100
            End If
            If NUDCropY.Value > 100 Then
                NUDCropY.Value = 100
            End If
            If NUDCropWidth.Value > 100 Then
                NUDCropWidth.Value = 100
            End If
            If NUDCropHeight.Value > 100 Then
                NUDCropHeight.Value = 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns everything on first and then turns off what the current selections forbid, so the
    ''' result depends only on the present choices. With any reference other than "Top Left", X and
    ''' Y are reset to their minimum and locked, and the unit combo is disabled.
    ''' </summary>
    Private Sub EnableDisableControls()
        PanelLoc.Enabled = True
        ChBxOutline.Enabled = True
        CmBxWMLocUnit.Enabled = True
        NUDWMSizMax.Enabled = True
        NUDWMLocX.Enabled = True
        NUDWMLocY.Enabled = True

        If Not CmBxWMLocRef.Text = "Top Left" Then
            CmBxWMLocUnit.Enabled = False
            NUDWMLocX.Value = NUDWMLocX.Minimum
            NUDWMLocY.Value = NUDWMLocY.Minimum
            NUDWMLocX.Enabled = False
            NUDWMLocY.Enabled = False
        End If

        ' Picture mode turns the unit combo back on even after the reference rule turned it off,
        ' and disables the outline option. Text and Exif modes lock the size; no watermark
        ' disables the whole location panel.
        If RBtnWMPicture.Checked Then
            ChBxOutline.Enabled = False
            CmBxWMLocUnit.Enabled = True
        ElseIf RBtnWMText.Checked Then
            NUDWMSizMax.Enabled = False
        ElseIf RBtnWMExif.Checked Then
            NUDWMSizMax.Enabled = False
        ElseIf RBtnNoWM.Checked Then
            PanelLoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only while cropping is on; turning controls off when cropping is off is left to
    ''' ChBxCropImage_CheckedChanged. Unlike the watermark rules, the unit combo stays enabled for
    ''' every reference.
    ''' </summary>
    Private Sub EnableDisableControlsCrop()
        If ChBxCropImage.Checked Then
            CmBxCropUnit.Enabled = True
            NUDCropX.Enabled = True
            NUDCropY.Enabled = True
            NUDCropWidth.Enabled = True
            NUDCropHeight.Enabled = True
            If Not CmBxCropRef.Text = "Top Left" Then
                NUDCropX.Value = NUDCropX.Minimum
                NUDCropY.Value = NUDCropY.Minimum
                NUDCropX.Enabled = False
                NUDCropY.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Limits, then enabled states, then preview, so the redraw uses clamped values and the current
    ''' locks.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        SetXYValuesMax()
        EnableDisableControls()
        RedrawPreview()
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        RedrawCropPreview()
        RedrawPreview()
    End Sub

    Private Sub CmBxCropUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmBxCropUnit.SelectedIndexChanged
        SetXYValuesMaxCrop()
        RedrawCropPreview()
    End Sub

    Private Sub CmBxCropRef_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmBxCropRef.SelectedIndexChanged
        EnableDisableControlsCrop()
        RedrawCropPreview()
    End Sub

    Private Sub NUDCropX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDCropX.ValueChanged
        RedrawCropPreview()
    End Sub

    Private Sub NUDCropY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDCropY.ValueChanged
        RedrawCropPreview()
    End Sub

    Private Sub NUDCropWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDCropWidth.ValueChanged
        RedrawCropPreview()
    End Sub

    Private Sub NUDCropHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDCropHeight.ValueChanged
        RedrawCropPreview()
    End Sub


#End Region
#Region "Image Crop"
    ''' <summary>
    ''' After everything is enabled, EnableDisableControlsCrop locks X and Y again when the
    ''' reference is not "Top Left". When cropping is turned off, Refresh repaints the crop window
    ''' and erases the rectangle drawn on its surface.
    ''' </summary>
    Private Sub ChBxCropImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBxCropImage.CheckedChanged
        If ChBxCropImage.Checked Then
            CmBxCropRef.Enabled = True
            CmBxCropUnit.Enabled = True
            NUDCropX.Enabled = True
            NUDCropY.Enabled = True
            NUDCropWidth.Enabled = True
            NUDCropHeight.Enabled = True
            EnableDisableControlsCrop()
            RedrawCropPreview()
        Else
            CmBxCropRef.Enabled = False
            CmBxCropUnit.Enabled = False
            NUDCropX.Enabled = False
            NUDCropY.Enabled = False
            NUDCropWidth.Enabled = False
            NUDCropHeight.Enabled = False
            PBxCropWindow.Refresh()
        End If
    End Sub


#End Region
#Region "Rename Tab: "
    ''' <summary>
    ''' Only the in-between option uses the position field, so the field is active only while that
    ''' option is checked.
    ''' </summary>
    Private Sub RBtnRNBetw_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnRNBetw.CheckedChanged
        If RBtnRNBetw.Checked Then
            Label31.Enabled = True
            NUDRenameBetAft.Enabled = True
        Else
            Label31.Enabled = False
            NUDRenameBetAft.Enabled = False
        End If
    End Sub

    Private Sub RBtnRNRepl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnRNRepl.CheckedChanged
        If RBtnRNRepl.Checked Then
            Label32.Enabled = True
            Label33.Enabled = True
            NUDReplChar.Enabled = True
            NUDReplStart.Enabled = True
        Else
            Label32.Enabled = False
            Label33.Enabled = False
            NUDReplChar.Enabled = False
            NUDReplStart.Enabled = False
        End If
    End Sub

    Private Sub RBtnRNBeg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnRNBeg.CheckedChanged
    End Sub

    ''' <summary>
    ''' Choosing any rename option other than "no" enables the text box and moves focus into it.
    ''' </summary>
    Private Sub RBtnRenameNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnRenameNo.CheckedChanged
        If RBtnRenameNo.Checked Then
            TbxRenameTxt.Enabled = False
        Else
            TbxRenameTxt.Enabled = True
            TbxRenameTxt.Focus()
        End If
    End Sub

#End Region
#Region "WM Tab: RADIO BTN"

    ''' <summary>
    ''' This handler runs both when the button gains the check and when it loses it, so
    ''' WriteTextPreview may run twice during one switch.
    ''' </summary>
    Private Sub RBtnWMExif_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnWMExif.CheckedChanged
        If RBtnWMExif.Checked = True Then
            CmBxWMExif.Enabled = True
            BtnFont2.Enabled = True
        Else
            CmBxWMExif.Enabled = False
            BtnFont2.Enabled = False
        End If
        WriteTextPreview()

    End Sub

    Private Sub RBtnWMText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnWMText.CheckedChanged
        If RBtnWMText.Checked = True Then
            TBxWMText.Enabled = True
            BtnFont.Enabled = True
        Else
            TBxWMText.Enabled = False
            BtnFont.Enabled = False
        End If
        WriteTextPreview()
    End Sub


#End Region
#Region "Source"
    Private Sub LBoxSelFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBoxSelFiles.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Besides enabling it, the list is given a white background when active and the form's color
    ''' when inactive.
    ''' </summary>
    Private Sub RBtnSFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnSFiles.CheckedChanged
        If RBtnSFiles.Checked = True Then
            BtnSelFiles.Enabled = True
            LBoxSelFiles.Enabled = True
            LBoxSelFiles.BackColor = Color.White
            BtnErase.Enabled = True
        Else
            BtnSelFiles.Enabled = False
            LBoxSelFiles.Enabled = False
            LBoxSelFiles.BackColor = Me.BackColor
            BtnErase.Enabled = False
        End If
    End Sub

    Private Sub RBtnSFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnSFolder.CheckedChanged

        If RBtnSFolder.Checked = True Then
            BtnBrowseFolder.Enabled = True
            TbxFolderPath.Enabled = True
            BtnOpenSource.Enabled = True
            ChBxSubFolders.Enabled = True
        Else
            BtnBrowseFolder.Enabled = False
            TbxFolderPath.Enabled = False
            BtnOpenSource.Enabled = False
            ChBxSubFolders.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The previews are refreshed each time the advanced tab is opened. The note text changes only
    ''' if the label is already visible.
    ''' </summary>
    Private Sub TabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabMain.SelectedIndexChanged
        If TabMain.SelectedTab.Name = "TabAdvanced" Then
            RedrawPreview()
            RedrawCropPreview()
            If LabelProVersion.Visible = True Then
                LabelProVersion.Text = "Note: Advanced features will be processed only in Pro version"
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs only after a mouse-down has been recorded. Passing 0,0 means "use the live cursor", and
    ''' because the parameters are ByRef the cursor position is written back into them. It updates
    ''' the four crop fields in pixels and draws a dashed rectangle on the crop window's surface.
    ''' </summary>
    Public Sub DrawCropRectangle(ByRef xval As Single, ByRef yval As Single)
        Dim XDelta As Integer
        Dim YDelta As Integer
        Dim Xval2 As Integer
        Dim Yval2 As Integer

        If MouseDownLoc.X > 0 Or MouseDownLoc.Y > 0 Then
            If xval = 0 And yval = 0 Then
                xval = Cursor.Position.X
                yval = Cursor.Position.Y
            End If
            LblMouseMove.Text = xval & "," & yval

            ' The ValueChanged handlers are detached so that the four assignments below do not
            ' each trigger RedrawCropPreview while dragging. They are attached again at the end.
            RemoveHandler NUDCropHeight.ValueChanged, AddressOf NUDCropHeight_ValueChanged
            RemoveHandler NUDCropWidth.ValueChanged, AddressOf NUDCropWidth_ValueChanged
            RemoveHandler NUDCropX.ValueChanged, AddressOf NUDCropX_ValueChanged
            RemoveHandler NUDCropY.ValueChanged, AddressOf NUDCropY_ValueChanged

            ' XDelta and YDelta are the press point relative to the picture box. They come from
            ' the form's screen position, the box location and fixed offsets of 15 and 98. Xval2
            ' and Yval2 are the signed drag extents, negative when dragging left or up.
            XDelta = MouseDownLoc.X - (Me.Left + PBxCropWindow.Location.X + 15)
            YDelta = MouseDownLoc.Y - (Me.Top + PBxCropWindow.Location.Y + 98)
            Xval2 = xval - MouseDownLoc.X
            Yval2 = yval - MouseDownLoc.Y
            LblPBxTopLeft.Text = xval & "," & yval

            ' A zero extent is raised to 1, so the crop fields never get a width or height of
            ' zero.
            If Math.Abs(Xval2) = 0 Then Xval2 = 1
            If Math.Abs(Yval2) = 0 Then Yval2 = 1

            ' A drag gives absolute offsets, so the reference is forced to "Top Left" and the unit
            ' to "Pixels".
            CmBxCropRef.Text = "Top Left"
            CmBxCropUnit.Text = "Pixels"

            ' Box pixels are scaled as value × SelectedSize / box width, and the vertical values
            ' are also divided by the width. For example, with SelectedSize 1024 and a box 256
            ' wide, a 64 px drag gives 256.
            NUDCropX.Value = (Math.Abs(XDelta) * SelectedSize) / PBxCropWindow.Width
            NUDCropY.Value = (Math.Abs(YDelta) * SelectedSize) / PBxCropWindow.Width
            NUDCropWidth.Value = (Math.Abs(Xval2) * SelectedSize) / PBxCropWindow.Width
            NUDCropHeight.Value = (Math.Abs(Yval2) * SelectedSize) / PBxCropWindow.Width

            ' Caps the extents so that X + width stays within 256 × SelectedSize / box width, with
            ' 200 used in the same way for Y + height. Using the numbers above, X = 900 limits the
            ' width to 124.
            If NUDCropWidth.Value > (256 * SelectedSize) / PBxCropWindow.Width - NUDCropX.Value Then NUDCropWidth.Value = (256 * SelectedSize) / PBxCropWindow.Width - NUDCropX.Value
            If NUDCropHeight.Value > (200 * SelectedSize) / PBxCropWindow.Width - NUDCropY.Value Then NUDCropHeight.Value = (200 * SelectedSize) / PBxCropWindow.Width - NUDCropY.Value

            Dim CropType As String = "Rectangle"
            ' Refresh clears the previous tick's rectangle. The new one is drawn through
            ' CreateGraphics, which leaves the underlying image unchanged.
            PBxCropWindow.Refresh()

            If CropType = "Rectangle" Then

                If MouseDownLoc.X > 0 Or MouseDownLoc.Y > 0 Then

                    Dim myGraphics As Graphics = Graphics.FromImage(PBxCropWindow.Image)
                    Dim g2 As Graphics = PBxCropWindow.CreateGraphics()
                    If MouseDownLoc.X > 0 Or MouseDownLoc.Y > 0 Then

                        Dim RectX As Integer = XDelta
                        Dim RectY As Integer = YDelta
                        Dim RectWidth As Integer = Math.Abs(Xval2)
                        Dim RectHeight As Integer = Math.Abs(Yval2)
                        Using MyPen As Pen = New Pen(Color.Black, 1)
                            MyPen.DashStyle = Drawing2D.DashStyle.DashDotDot

                            ' The extents are recomputed here because the 1-substitution above may
                            ' have changed them. Their signs decide the anchor corner: pressing at
                            ' box x=100 and moving to x=60 gives −40, so the rectangle is drawn
                            ' from 60 with width 40. If either extent is exactly 0, no branch
                            ' matches and nothing is drawn on this tick.
                            Xval2 = xval - MouseDownLoc.X
                            Yval2 = yval - MouseDownLoc.Y
                            If Xval2 > 0 And Yval2 > 0 Then
                                g2.DrawRectangle(MyPen, RectX, RectY, RectWidth, RectHeight)

                            ElseIf Xval2 > 0 And Yval2 < 0 Then
                                g2.DrawRectangle(MyPen, RectX, RectY - RectHeight, RectWidth, RectHeight)

                            ElseIf Xval2 < 0 And Yval2 > 0 Then
                                g2.DrawRectangle(MyPen, RectX - RectWidth, RectY, RectWidth, RectHeight)

                            ElseIf Xval2 < 0 And Yval2 < 0 Then
                                g2.DrawRectangle(MyPen, RectX - RectWidth, RectY - RectHeight, RectWidth, RectHeight)

                            End If
                        End Using


                    End If
                    g2.Dispose()
                    myGraphics.Dispose()

                End If



            End If
            AddHandler NUDCropHeight.ValueChanged, AddressOf NUDCropHeight_ValueChanged
            AddHandler NUDCropWidth.ValueChanged, AddressOf NUDCropWidth_ValueChanged
            AddHandler NUDCropX.ValueChanged, AddressOf NUDCropX_ValueChanged
            AddHandler NUDCropY.ValueChanged, AddressOf NUDCropY_ValueChanged
        End If
    End Sub

    ''' <summary>
    ''' Each tick redraws from the live cursor. Once MouseUp has stored a point, the timer stops,
    ''' the rectangle is drawn once more at the release point, and the crop preview is refreshed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Interval = 1
        DrawCropRectangle(0, 0)
        If MouseUpLoc.X > 0 Or MouseUpLoc.Y > 0 Then
            Timer1.Stop()
            DrawCropRectangle(MouseUpLoc.X, MouseUpLoc.Y)
            RedrawCropPreview()

        End If
    End Sub

    Private Sub PBxCropWindow_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PBxCropWindow.MouseDown
        ' Screen positions, as DrawCropRectangle reads them. The release point of an earlier drag
        ' is cleared so Timer1 follows the cursor until this drag ends.
        MouseDownLoc = PBxCropWindow.PointToScreen(e.Location)
        MouseUpLoc = Point.Empty
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Only records the release point; Timer1 picks it up on its next tick.
    ''' </summary>
    Private Sub PBxCropWindow_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PBxCropWindow.MouseUp
        MouseUpLoc = PBxCropWindow.PointToScreen(e.Location)
    End Sub

    Private Sub ChBxOutline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBxOutline.CheckedChanged
        RedrawPreview()

    End Sub

    Private Sub RBtnNoWM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnNoWM.CheckedChanged
        WriteTextPreview()
    End Sub

    Private Sub CmBxWMExif_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmBxWMExif.SelectedIndexChanged
        WriteTextPreview()
    End Sub

    ''' <summary>
    ''' Unchecking raises ChBxCropImage_CheckedChanged, which disables the crop controls and clears
    ''' the drawn rectangle. The check first avoids raising that event when cropping is already off.
    ''' </summary>
    Private Sub CmBxSelectSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmBxSelectSize.SelectedIndexChanged
        If ChBxCropImage.Checked Then ChBxCropImage.Checked = False
    End Sub

    ''' <summary>
    ''' The info icons each show a fixed explanation box and change no state.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        MsgBox("Watermark can be added to the images while processing. Watermark can be any of the following cutomizable to any location and size" + vbCrLf + vbCrLf + "- An image property available in the input image" + vbCrLf + vbCrLf + "- Any given Text" + vbCrLf + vbCrLf + "- Any image like logo", MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        MsgBox("Processed output files can be renamed with respect to its existing filename by adding a given text. " + vbCrLf + vbCrLf + "Additional Text can be added to the following locations in the Original filename" + vbCrLf + vbCrLf + "- Beginning" + vbCrLf + vbCrLf + "- End" + vbCrLf + vbCrLf + "- In Between" + vbCrLf + vbCrLf + "- Replacing characters", MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        MsgBox("Input images can be cropped to the required size and location before processing." + vbCrLf + vbCrLf + "Cropping location will be referenced based on the Input image size and the selected unit of measurement." + vbCrLf + vbCrLf + "The image will not be resized while using cropping", MsgBoxStyle.Information, MyAppname)
    End Sub

    ''' <summary>
    ''' Each character from GetInvalidFileNameChars is searched for in the text. At the first one
    ''' found, the text is cut at its first occurrence, dropping everything after it, and the caret
    ''' moves to the end. For example, "ab:cd" becomes "ab". Setting Text raises this handler again,
    ''' so any other invalid character still left in front is caught on that pass.
    ''' </summary>
    Private Sub TbxRenameTxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbxRenameTxt.TextChanged
        For Each item As String In Path.GetInvalidFileNameChars
            If InStr(TbxRenameTxt.Text, item) > 0 Then
                MsgBox("This Character """ & item & """ is not allowed!!!", MsgBoxStyle.Critical, MyAppname)
                TbxRenameTxt.Text = Microsoft.VisualBasic.Left(TbxRenameTxt.Text, InStr(TbxRenameTxt.Text, item) - 1)
                TbxRenameTxt.SelectionStart = TbxRenameTxt.Text.Length
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The license form is shown modally only when NPCCuser returns False for the flag passed to
    ''' it.
    ''' </summary>
    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
        Dim passVar As Boolean = True
        If NPCCuser(passVar) = False Then
            FrmLicense.TBxLic1.Focus()
            FrmLicense.ShowDialog()
            Exit Sub
        End If

    End Sub

#Region "File Filters: "

    Private Sub PictureBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        MsgBox("Images only in the below selected formats will be processed", MsgBoxStyle.Information, MyAppname)
    End Sub

    ''' <summary>
    ''' Every dropped path is appended as it is; folders and repeated entries are included.
    ''' </summary>
    Private Sub LBoxSelFiles_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LBoxSelFiles.DragDrop
        Dim dataArray As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each file As String In dataArray
            LBoxSelFiles.Items.Add(file)
        Next

    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect. Other data keeps the default effect, so no DragDrop
    ''' follows for it.
    ''' </summary>
    Private Sub LBoxSelFiles_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LBoxSelFiles.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub BtnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnErase.Click
        LBoxSelFiles.Items.Clear()
    End Sub

#End Region

End Class
