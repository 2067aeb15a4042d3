' Holds the image settings shared across the program as module fields, along with the GDI+ helpers
' that act on them. LoadPublicvalues fills the fields from the main form. GetWMLocation,
' GetCropLocation and GetBrushForText read those fields afterwards, so it must run before they are
' used. The location helpers return an anchor point packed into a Size, and CropImage and the two
' preview subs turn it into a top-left corner according to the chosen reference. ResizeImage,
' CropImage and CompressJPEGImage create or save bitmaps, while the Exif functions read property
' items as ASCII text, and the preview subs repaint their picture box and then draw a temporary
' overlay on it through CreateGraphics.
Imports System.Drawing.Imaging
Imports System.IO

Module FunctionModule
    ''' <summary>
    ''' Watermark offsets from the corner or edge named by WMLocRef. GetWMLocation reads them as
    ''' output pixels when WMLocUnit is "Pixels" and as percentages of the target size otherwise.
    ''' </summary>
    Public WMLocX As Integer
    Public WMLocY As Integer
    ''' <summary>
    ''' Side of the square box the watermark picture is fitted into. RedrawPreview reads it as
    ''' output pixels when WMSizUnit is "Pixels" and as a percentage of the preview height
    ''' otherwise.
    ''' </summary>
    Public WMMaxSiz As Integer
    Public WMLocRef As String
    Public WMLocUnit As String
    Public WMSizUnit As String
    Public WMText As String
    Public WMTextFont As Font
    Public WMTextFontColor As Color
    ''' <summary>
    ''' Watermark opacity from 0 to 100. GetBrushForText maps it to alpha, so 0 gives an invisible
    ''' brush and 100 a fully opaque one.
    ''' </summary>
    Public WMTransp As Integer
    ''' <summary>
    ''' Output size that the previews divide their width by to get a scale factor. LoadPublicvalues
    ''' keeps it from being zero.
    ''' </summary>
    Public SelectedSize As Integer
    ''' <summary>
    ''' Both redraw subs return at once while this is False.
    ''' </summary>
    Public FormloadCompleted As Boolean
    Public ReqExifInfo As String
    ''' <summary>
    ''' Both counters are zeroed by LoadPublicvalues. CompressJPEGImage raises OverwrittenCount
    ''' whenever its target file already exists.
    ''' </summary>
    Public ProcessedCount As Integer
    Public OverwrittenCount As Integer
    Public RenameAddText As String
    Public RenameStart As Integer
    Public RenameAfter As Integer
    Public RenameChars As Integer
    Public ChBxRemExifAuthChecked As Boolean
    Public ChBxRemExifCameraChecked As Boolean
    Public ChBxRemExifCopyRChecked As Boolean
    Public ChBxRemExifDateChecked As Boolean
    Public ChBxRemExifTitleChecked As Boolean
    Public ChBxRemExifSubjectChecked As Boolean
    Public ChBxRemExifCommentsChecked As Boolean
    ''' <summary>
    ''' Crop anchor, unit and size as entered. RedrawCropPreview overwrites CropWidth and CropHeight
    ''' with preview-scaled values, so they hold the entered values again only after
    ''' LoadPublicvalues runs.
    ''' </summary>
    Public CropLocX As Integer
    Public CropLocY As Integer
    Public CropLocRef As String
    Public CropLocUnit As String
    Public CropWidth As Integer
    Public CropHeight As Integer
    Public ShowPreview As Boolean
    Public MyAppname As String = "Zipsizer"
    ''' <summary>
    ''' Fallback for SelectedSize when the size box reads "Same Size", is not numeric, or gives
    ''' zero.
    ''' </summary>
    Public DefaultOpSize As Integer = 1024
    Private Const PropertyTagDateTime As Integer = 306

    ''' <summary>
    ''' Saves bmp1 as JPEG with the single quality parameter built below and reports success as a
    ''' Boolean. Any exception from the save yields False, including the one raised when GetEncoder
    ''' returns Nothing. The bitmap is not disposed here; it stays with the caller.
    ''' </summary>
    Public Function CompressJPEGImage(ByVal bmp1 As Bitmap, ByVal tempImgNameWithPath As String) As Boolean
        ' Get image Codec info
        Dim ImageCodecInf As ImageCodecInfo = GetEncoder(ImageFormat.Jpeg)
        ' Create an Encoder object based on the GUID
        Dim myEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
        ' Create an EncoderParameters object.
        ' An EncoderParameters object has an array of EncoderParameter
        ' objects. In this case, there is only one
        ' EncoderParameter object in the array.
        Dim myEncoderParameters As New EncoderParameters(1)
        ' Quality 75 on the encoder's 0 to 100 scale. The Long literal selects the Int64
        ' constructor that the quality parameter uses.
        Dim myEncoderParameter As New EncoderParameter(myEncoder, 75L)
        myEncoderParameters.Param(0) = myEncoderParameter
        Try
            ' The count is raised before saving, so a file that exists but then fails to save is
            ' still counted.
            If File.Exists(tempImgNameWithPath) Then OverwrittenCount += 1
            bmp1.Save(tempImgNameWithPath, ImageCodecInf, myEncoderParameters)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Searches the installed GDI+ codecs in order for the first whose FormatID equals the format's
    ''' Guid. It returns Nothing when none matches, and the Save in CompressJPEGImage then fails
    ''' into its Catch.
    ''' </summary>
    Private Function GetEncoder(ByVal format As ImageFormat) As ImageCodecInfo
        Dim codecs As ImageCodecInfo() = ImageCodecInfo.GetImageDecoders()
        Dim codec As ImageCodecInfo
        For Each codec In codecs
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next codec
        Return Nothing
    End Function
    ''' <summary>
    ''' Copies the main form's controls into the module fields that the location, brush and preview
    ''' code read, and always returns True. Defaults are set first, so a control left at zero keeps
    ''' its default; for example, NUDWMSizMax at 0 leaves WMMaxSiz at 10. It also zeroes
    ''' ProcessedCount and OverwrittenCount, and both redraw subs call it, so every redraw resets
    ''' those counters.
    ''' </summary>
    Public Function LoadPublicvalues() As Boolean
        WMLocX = 0
        WMLocY = 0
        WMMaxSiz = 10
        WMText = ""
        WMTransp = 0
        ReqExifInfo = ""
        ProcessedCount = 0
        OverwrittenCount = 0
        With FormM
            ' Decimal control values are narrowed to Integer with rounding. The > 0 tests let zero
            ' or negative entries fall back to the defaults set above.
            If .NUDWMLocX.Value > 0 Then WMLocX = .NUDWMLocX.Value
            If .NUDWMLocY.Value > 0 Then WMLocY = .NUDWMLocY.Value
            If .NUDWMSizMax.Value > 0 Then WMMaxSiz = .NUDWMSizMax.Value
            If .NUDWMTransp.Value > 0 Then WMTransp = .NUDWMTransp.Value
            If .TBxWMText.Text <> "" Then WMText = .TBxWMText.Text
            WMSizUnit = .CmBxWMLocUnit.Text
            WMLocRef = .CmBxWMLocRef.Text
            WMLocUnit = .CmBxWMLocUnit.Text
            ' The sample label's font and colour carry the watermark text style, so the label must
            ' already show the chosen font and colour.
            WMTextFont = .LblWMTextSample.Font
            WMTextFontColor = .LblWMTextSample.ForeColor

            ' Other text is converted to Integer implicitly. Text that is not a number, such as
            ' the empty box that "Custom" leaves, counts as DefaultOpSize, as in GetSize.
            If .CmBxSelectSize.Text = "Same Size" Or Not IsNumeric(.CmBxSelectSize.Text) Then SelectedSize = DefaultOpSize Else SelectedSize = .CmBxSelectSize.Text

            ' A size of zero would make the preview scale factors zero, so DefaultOpSize is used
            ' instead.
            If SelectedSize = 0 Then SelectedSize = DefaultOpSize
            ReqExifInfo = .CmBxWMExif.Text
            RenameAddText = .TbxRenameTxt.Text
            ' Rename and crop values are copied without the > 0 guard, so zero passes through
            ' unchanged.
            RenameAfter = .NUDRenameBetAft.Value
            RenameChars = .NUDReplChar.Value
            RenameStart = .NUDReplStart.Value
            CropLocX = .NUDCropX.Value
            CropLocY = .NUDCropY.Value
            CropLocRef = .CmBxCropRef.Text
            CropLocUnit = .CmBxCropUnit.Text
            CropWidth = .NUDCropWidth.Value
            CropHeight = .NUDCropHeight.Value
        End With
        Return True
    End Function
    ''' <summary>
    ''' Lists every property item of NewImg in a table with three columns: its numeric ID, its bytes
    ''' read as ASCII without the last byte, and its byte count in the Value column. The table is
    ''' shown modally in FormViewData's grid, and the form is disposed once the dialog closes.
    ''' </summary>
    Public Sub DisplayExifData(ByRef NewImg As Image)
        Dim ExifTable As New DataTable("ExifTable")
        Dim ExifColumn As DataColumn
        ExifColumn = New DataColumn("ID", GetType(System.Int32))
        ExifTable.Columns.Add(ExifColumn)
        ExifColumn = New DataColumn("Name", GetType(System.String))
        ExifTable.Columns.Add(ExifColumn)
        ExifColumn = New DataColumn("Value", GetType(System.Int32))
        ExifTable.Columns.Add(ExifColumn)

        Dim ExifRow As DataRow
        Dim TempPropItem As System.Drawing.Imaging.PropertyItem

        For Each props In NewImg.PropertyItems
            ExifRow = ExifTable.NewRow()
            ExifRow("ID") = props.Id
            TempPropItem = NewImg.GetPropertyItem(props.Id)
            ' Len - 1 drops the final byte, which for Exif ASCII strings is the terminating null.
            ' Items that are not text come out as whatever characters their bytes map to.
            ExifRow("Name") = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
            ExifRow("Value") = TempPropItem.Value.Count()
            ExifTable.Rows.Add(ExifRow)
        Next
        ' The source is cleared before binding so the grid lets go of any earlier table first.
        FormViewData.DGVFiles.DataSource = Nothing
        FormViewData.DGVFiles.DataSource = ExifTable
        FormViewData.ShowDialog()
        FormViewData.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the single Exif value named by ReqInfo as text. The result is an empty string when
    ''' no property matches or when ReqInfo is not one of the cases. Each loop pass overwrites the
    ''' result on a match, so the last matching item wins. "Dimension" comes from the image size
    ''' rather than from a property, but it is still set inside the loop, so an image with no
    ''' property items returns empty for it too.
    ''' </summary>
    Public Function GetExifData(ByRef NewImg As Image, ByRef ReqInfo As String) As String
        GetExifData = ""
        Dim TempPropItem As System.Drawing.Imaging.PropertyItem
        For Each props In NewImg.PropertyItems
            TempPropItem = NewImg.GetPropertyItem(props.Id)
            Select Case ReqInfo
                Case "Authors"
                    If props.Id = 40093 Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
                Case "Camera Make"
                    If props.Id = 271 Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
                Case "Camera Model"
                    If props.Id = 272 Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
                Case "Copyright"
                    If props.Id = 33432 Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
                Case "Date Taken"
                    ' Only the first ten characters are kept. Exif date-time text has the form
                    ' "YYYY:MM:DD HH:MM:SS", so this yields the date part alone.
                    If props.Id = PropertyTagDateTime Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, 10)
                Case "Date & Time Taken"
                    If props.Id = PropertyTagDateTime Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
                Case "Dimension"
                    GetExifData = NewImg.Width & "x" & NewImg.Height
                Case "Title"
                    If props.Id = 40091 Then GetExifData = System.Text.Encoding.ASCII.GetString(TempPropItem.Value, 0, TempPropItem.Len - 1)
            End Select
        Next props
    End Function
    ''' <summary>
    ''' Turns the watermark settings into an anchor point inside ModImageSiz, returned as a Size
    ''' whose Width is X and Height is Y. Pixel offsets are multiplied by ResizeFactor, and other
    ''' units are taken as percentages of ModImageSiz. Right and bottom references measure back from
    ''' the far edge: "Top Right" with WMLocX 20, factor 0.5 and width 400 gives X = 400 - 10 = 390,
    ''' and 10 percent gives 400 - 40 = 360. An unknown reference returns (0, 0).
    ''' </summary>
    Public Function GetWMLocation(ByRef ModImageSiz As Size, ByVal ResizeFactor As Single) As Size
        Dim WMLocXtemp As Integer = 0
        Dim WMLocYtemp As Integer = 0
        Select Case WMLocRef
            Case "Top Left"
                If WMLocUnit = "Pixels" Then
                    ' Assigning the Single product to an Integer rounds it to the nearest whole
                    ' number, with halves going to the even neighbour.
                    WMLocXtemp = WMLocX * ResizeFactor
                    WMLocYtemp = WMLocY * ResizeFactor
                Else  'percentage & mm
                    WMLocXtemp = Math.Round(ModImageSiz.Width * WMLocX / 100, 0)
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                End If
            Case "Top Middle"
                If WMLocUnit = "Pixels" Then
                    WMLocYtemp = WMLocY * ResizeFactor
                Else  'percentage & mm
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                End If
                ' Middle references ignore WMLocX and centre horizontally; RedrawPreview then
                ' subtracts half the watermark width from this point.
                WMLocXtemp = Math.Round(ModImageSiz.Width / 2, 0)
            Case "Top Right"
                If WMLocUnit = "Pixels" Then
                    WMLocXtemp = WMLocX * ResizeFactor
                    WMLocYtemp = WMLocY * ResizeFactor
                    WMLocXtemp = ModImageSiz.Width - WMLocXtemp
                Else  'percentage & mm
                    WMLocXtemp = Math.Round(ModImageSiz.Width * WMLocX / 100, 0)
                    WMLocXtemp = ModImageSiz.Width - WMLocXtemp
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                End If
            Case "Bottom Left"
                If WMLocUnit = "Pixels" Then
                    WMLocXtemp = WMLocX * ResizeFactor
                    WMLocYtemp = WMLocY * ResizeFactor
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                Else  'percentage & mm
                    WMLocXtemp = Math.Round(ModImageSiz.Width * WMLocX / 100, 0)
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                End If
            Case "Bottom Middle"
                If WMLocUnit = "Pixels" Then
                    WMLocYtemp = WMLocY * ResizeFactor
                    WMLocXtemp = Math.Round(ModImageSiz.Width / 2, 0)
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                Else  'percentage & mm
                    WMLocXtemp = Math.Round(ModImageSiz.Width / 2, 0)
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                End If
            Case "Bottom Right"
                If WMLocUnit = "Pixels" Then
                    WMLocXtemp = WMLocX * ResizeFactor
                    WMLocYtemp = WMLocY * ResizeFactor
                    WMLocXtemp = ModImageSiz.Width - WMLocXtemp
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                Else  'percentage & mm
                    WMLocXtemp = Math.Round(ModImageSiz.Width * WMLocX / 100, 0)
                    WMLocXtemp = ModImageSiz.Width - WMLocXtemp
                    WMLocYtemp = Math.Round(ModImageSiz.Height * WMLocY / 100, 0)
                    WMLocYtemp = ModImageSiz.Height - WMLocYtemp
                End If
            ' Center ignores both offsets and the unit.
            Case "Center"
                WMLocXtemp = Math.Round(ModImageSiz.Width / 2, 0)
                WMLocYtemp = Math.Round(ModImageSiz.Height / 2, 0)
        End Select

        Return New Size(WMLocXtemp, WMLocYtemp)
    End Function
    ''' <summary>
    ''' Uses the same scheme as GetWMLocation for the crop anchor, but has no middle references, so
    ''' those fall through to (0, 0). For "Center", the pixel branch ignores CropLocX, CropLocY and
    ''' ResizeFactor. The other branch moves the centre up and left by the percentage: width 400 and
    ''' CropLocX 10 give X = 200 - 40 = 160.
    ''' </summary>
    Public Function GetCropLocation(ByRef ModImageSiz As Size, ByVal ResizeFactor As Single) As Size
        Dim CropLocXtemp As Integer = 0
        Dim CropLocYtemp As Integer = 0
        Select Case CropLocRef
            Case "Top Left"
                If CropLocUnit = "Pixels" Then
                    CropLocXtemp = CropLocX * ResizeFactor
                    CropLocYtemp = CropLocY * ResizeFactor
                Else  'percentage & mm
                    CropLocXtemp = Math.Round(ModImageSiz.Width * CropLocX / 100, 0)
                    CropLocYtemp = Math.Round(ModImageSiz.Height * CropLocY / 100, 0)
                End If
            Case "Top Right"
                If CropLocUnit = "Pixels" Then
                    CropLocXtemp = CropLocX * ResizeFactor
                    CropLocYtemp = CropLocY * ResizeFactor
                    CropLocXtemp = ModImageSiz.Width - CropLocXtemp
                Else  'percentage & mm
                    CropLocXtemp = Math.Round(ModImageSiz.Width * CropLocX / 100, 0)
                    CropLocXtemp = ModImageSiz.Width - CropLocXtemp
                    CropLocYtemp = Math.Round(ModImageSiz.Height * CropLocY / 100, 0)
                End If
            Case "Center"
                If CropLocUnit = "Pixels" Then
                    CropLocXtemp = Math.Round(ModImageSiz.Width / 2)
                    CropLocYtemp = Math.Round(ModImageSiz.Height / 2)
                Else  'percentage & mm
                    CropLocXtemp = Math.Round((ModImageSiz.Width / 2) - Math.Round(ModImageSiz.Width * CropLocX / 100, 0))
                    CropLocYtemp = Math.Round((ModImageSiz.Height / 2) - Math.Round(ModImageSiz.Height * CropLocY / 100, 0))
                End If
            Case "Bottom Left"
                If CropLocUnit = "Pixels" Then
                    CropLocXtemp = CropLocX * ResizeFactor
                    CropLocYtemp = CropLocY * ResizeFactor
                    CropLocYtemp = ModImageSiz.Height - CropLocYtemp
                Else  'percentage & mm
                    CropLocXtemp = Math.Round(ModImageSiz.Width * CropLocX / 100, 0)
                    CropLocYtemp = Math.Round(ModImageSiz.Height * CropLocY / 100, 0)
                    CropLocYtemp = ModImageSiz.Height - CropLocYtemp
                End If
            Case "Bottom Right"
                If CropLocUnit = "Pixels" Then
                    CropLocXtemp = CropLocX * ResizeFactor
                    CropLocYtemp = CropLocY * ResizeFactor
                    CropLocXtemp = ModImageSiz.Width - CropLocXtemp
                    CropLocYtemp = ModImageSiz.Height - CropLocYtemp
                Else  'percentage & mm
                    CropLocXtemp = Math.Round(ModImageSiz.Width * CropLocX / 100, 0)
                    CropLocXtemp = ModImageSiz.Width - CropLocXtemp
                    CropLocYtemp = Math.Round(ModImageSiz.Height * CropLocY / 100, 0)
                    CropLocYtemp = ModImageSiz.Height - CropLocYtemp
                End If
        End Select

        Return New Size(CropLocXtemp, CropLocYtemp)
    End Function

    ''' <summary>
    ''' Draws image into a new Bitmap with bicubic sampling and returns it; the caller owns both
    ''' bitmaps and must dispose them. With preserveAspectRatio, the smaller of the two scale ratios
    ''' is used so the result fits inside Newsize. For example, 800x600 into 100x100 gives ratios
    ''' 0.125 and 0.167, so the result is 100x75. Without it, the image is stretched to Newsize
    ''' exactly.
    ''' </summary>
    Public Function ResizeImage(ByVal image As Image, ByVal Newsize As Size, _
            Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = CSng(Newsize.Width) / CSng(originalWidth)
            Dim percentHeight As Single = CSng(Newsize.Height) / CSng(originalHeight)
            Dim percent As Single = If(percentHeight < percentWidth, _
                    percentHeight, percentWidth)
            newWidth = CInt(originalWidth * percent)
            newHeight = CInt(originalHeight * percent)
        Else
            newWidth = Newsize.Width
            newHeight = Newsize.Height
        End If
        Dim newImage As New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function
    ''' <summary>
    ''' Copies a Newsize rectangle out of image into a new Bitmap of that size. XY is the anchor
    ''' from GetCropLocation, and loc decides which corner of the rectangle, or its centre, sits on
    ''' that anchor. For example, "Center" with XY (200, 150) and Newsize 100x50 gives a top-left of
    ''' (150, 125), while "Bottom Right" gives (100, 100). An unknown loc uses XY as the top-left.
    ''' </summary>
    Public Function CropImage(ByVal image As Image, ByVal Newsize As Size, _
         ByVal XY As Size, ByVal loc As String, _
            Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim X As Integer = XY.Width
        Dim Y As Integer = XY.Height
        Select Case loc
            Case "Center"
                X = Math.Round(XY.Width - (Newsize.Width / 2))
                Y = Math.Round(XY.Height - (Newsize.Height / 2))
            Case "Top Left"
                X = XY.Width
                Y = XY.Height
            Case "Top Right"
                X = XY.Width - Newsize.Width
                Y = XY.Height
            Case "Bottom Left"
                X = XY.Width
                Y = XY.Height - Newsize.Height
            Case "Bottom Right"
                X = XY.Width - Newsize.Width
                Y = XY.Height - Newsize.Height
        End Select
        Dim theArea As New Rectangle(X, Y, Newsize.Width, Newsize.Height)
        Dim UIcrop As Image = New Bitmap(Newsize.Width, Newsize.Height)
        Using g As Graphics = Graphics.FromImage(UIcrop)
            ' theArea in the source maps pixel for pixel onto the whole new bitmap, so no scaling
            ' takes place.
            g.DrawImage(image, _
                        New Rectangle(0, 0, theArea.Width, theArea.Height), _
                        theArea, _
                        GraphicsUnit.Pixel)
        End Using
        Return UIcrop
    End Function

    ''' <summary>
    ''' Overlays the watermark on the sample preview, but only once the form has loaded and the
    ''' advanced location page is showing. It reloads the settings, calls Refresh to repaint the box
    ''' and wipe the previous overlay, then draws through CreateGraphics, so the overlay lasts only
    ''' until the box next repaints. Positions and sizes are scaled by preview width over
    ''' SelectedSize; for example, 300 / 1024 is about 0.29, which turns a 100-pixel offset into 29.
    ''' </summary>
    Public Sub RedrawPreview()
        If FormloadCompleted = False Then Exit Sub
        If FormM.TabMain.SelectedTab.Name = "TabAdvanced" Then
            If FormM.TabControl1.SelectedTab.Name = "TabPageLoc" Then
                LoadPublicvalues()
                FormM.PBxSamplePreview.Refresh()
                If FormM.RBtnWMPicture.Checked = True Then
                    If FormM.LblWMPictureFile.Text <> "" Then
                        Dim MyG As Graphics, StartX As Single, EndY As Single, WMMaxSizTemp As Integer
                        Dim NewImg As Bitmap = New Bitmap(FormM.PBxSamplePreview.Image)
                        Try
                            ' The watermark is loaded from the path shown in the label. If that
                            ' fails, the exception leaves this sub after the Finally disposes
                            ' NewImg.
                            Dim WMImg As New Bitmap(FormM.LblWMPictureFile.Text)
                            Dim PreviewScaleFactor As Single = FormM.PBxSamplePreview.Width / SelectedSize
                            Dim WMLocTemp As Size = GetWMLocation(FormM.PBxSamplePreview.Size, PreviewScaleFactor)
                            If WMSizUnit = "Pixels" Then
                                ' Pixel sizes scale by the same width factor, while other units
                                ' take a percentage of the preview height.
                                WMMaxSizTemp = WMMaxSiz * FormM.PBxSamplePreview.Width / SelectedSize
                            Else
                                WMMaxSizTemp = Math.Round(FormM.PBxSamplePreview.Height * WMMaxSiz / 100, 0)
                            End If
                            ' A square box lets ResizeImage fit the watermark by its longer side,
                            ' so neither side exceeds WMMaxSizTemp.
                            Dim SizeForWMRatio As New Size(WMMaxSizTemp, WMMaxSizTemp)
                            Dim WMFile As Bitmap = WMImg
                            WMImg = ResizeImage(WMFile, SizeForWMRatio)
                            ' The bitmap loaded from file is released once the resized copy
                            ' exists; WMImg now refers to that copy, which is disposed below.
                            WMFile.Dispose()
                            MyG = FormM.PBxSamplePreview.CreateGraphics()
                            MyG.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                            MyG.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                            MyG.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                            ' Each case shifts the image so that its matching corner, edge middle
                            ' or centre sits on the anchor; for example, "Top Right" draws the
                            ' image WMImg.Width to the left of the anchor. A reference not listed
                            ' here draws nothing.
                            Select Case WMLocRef
                                Case "Top Left"
                                    MyG.DrawImage(WMImg, WMLocTemp.Width, WMLocTemp.Height, WMImg.Width, WMImg.Height)
                                Case "Top Middle"
                                    StartX = WMLocTemp.Width - WMImg.Width / 2
                                    MyG.DrawImage(WMImg, StartX, WMLocTemp.Height, WMImg.Width, WMImg.Height)
                                Case "Top Right"
                                    MyG.DrawImage(WMImg, WMLocTemp.Width - WMImg.Width, WMLocTemp.Height, WMImg.Width, WMImg.Height)
                                Case "Bottom Left"
                                    EndY = WMLocTemp.Height - WMImg.Height
                                    MyG.DrawImage(WMImg, WMLocTemp.Width, EndY, WMImg.Width, WMImg.Height)
                                Case "Bottom Middle"
                                    StartX = WMLocTemp.Width - WMImg.Width / 2
                                    EndY = WMLocTemp.Height - WMImg.Height
                                    MyG.DrawImage(WMImg, StartX, EndY, WMImg.Width, WMImg.Height)
                                Case "Bottom Right"
                                    StartX = WMLocTemp.Width - WMImg.Width
                                    EndY = WMLocTemp.Height - WMImg.Height
                                    MyG.DrawImage(WMImg, StartX, EndY, WMImg.Width, WMImg.Height)
                                Case "Center"
                                    StartX = WMLocTemp.Width - WMImg.Width / 2
                                    EndY = WMLocTemp.Height - WMImg.Height / 2
                                    MyG.DrawImage(WMImg, StartX, EndY, WMImg.Width, WMImg.Height)
                            End Select
                            MyG.Dispose()
                            WMImg.Dispose()
                        Finally
                            If Not (NewImg Is Nothing) Then
                                NewImg.Dispose()
                            End If
                        End Try
                    End If
                ElseIf FormM.RBtnWMText.Checked = True Or FormM.RBtnWMExif.Checked = True Then
                    ' Exif text differs per processed image, so the preview measures and draws a
                    ' fixed sample string instead. This overwrites WMText until LoadPublicvalues
                    ' runs again.
                    If FormM.RBtnWMExif.Checked = True Then WMText = "AaBbYyZz"
                    If WMText <> "" Then
                        Dim StartX As Single, StartY As Single
                        Dim NewImg2 As Bitmap = New Bitmap(FormM.PBxSamplePreview.Image)
                        Try
                            Dim WMLocTemp As Size = GetWMLocation(FormM.PBxSamplePreview.Size, FormM.PBxSamplePreview.Width / SelectedSize)
                            StartX = WMLocTemp.Width
                            StartY = WMLocTemp.Height
                            Dim MyG As Graphics = FormM.PBxSamplePreview.CreateGraphics()
                            MyG.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                            MyG.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                            MyG.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                            ' Font size scales with the preview: 12 points at 300 / 1024 becomes
                            ' about 3.5 and rounds to 4.
                            Dim TextScaleFactor As Single = FormM.PBxSamplePreview.Width / SelectedSize
                            Dim WMFont As New Font(WMTextFont.FontFamily, Math.Round(WMTextFont.Size * TextScaleFactor, 0))
                            ' The brush carries the opacity from GetBrushForText and is disposed
                            ' in the inner Finally.
                            Dim WMbrush As System.Drawing.Brush = GetBrushForText()
                            Try
                                If FormM.ChBxOutline.Checked = True Then
                                    ' Top references keep the StartY set from the anchor above,
                                    ' and left references keep StartX; only the sides that need
                                    ' text measurement are moved.
                                    Select Case WMLocRef
                                        Case "Top Left"
                                            StartX = WMLocTemp.Width
                                            StartY = WMLocTemp.Height
                                        Case "Top Middle"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                        Case "Top Right"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width
                                        Case "Bottom Left"
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Bottom Middle"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Bottom Right"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Center"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height / 2
                                    End Select
                                    ' Outlined text goes through DrawStringOutline in the font
                                    ' colour, without a shadow.
                                    DrawStringOutline(MyG, WMText, WMFont, WMTextFontColor, False, StartX, StartY)
                                Else
                                    Select Case WMLocRef
                                        Case "Top Left"
                                            StartX = WMLocTemp.Width
                                            StartY = WMLocTemp.Height
                                        Case "Top Middle"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                        Case "Top Right"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width
                                        Case "Bottom Left"
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Bottom Middle"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Bottom Right"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height
                                        Case "Center"
                                            StartX = WMLocTemp.Width - MyG.MeasureString(WMText, WMFont).Width / 2
                                            StartY = WMLocTemp.Height - MyG.MeasureString(WMText, WMFont).Height / 2
                                    End Select
                                    ' Plain text is drawn with the opacity brush at the adjusted
                                    ' start point.
                                    MyG.DrawString(WMText, WMFont, WMbrush, StartX, StartY)
                                End If
                            Finally
                                If Not (WMbrush Is Nothing) Then
                                    WMbrush.Dispose()
                                End If
                            End Try
                            MyG.Dispose()
                            WMFont.Dispose()
                        Finally
                            If Not (NewImg2 Is Nothing) Then
                                NewImg2.Dispose()
                            End If
                        End Try
                    End If
                ElseIf FormM.RBtnNoWM.Checked = True Then
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws a dashed rectangle marking the crop area on the crop preview box, but only when the
    ''' crop page is showing and cropping is checked. Like RedrawPreview, it reloads the settings
    ''' and refreshes the box before drawing through CreateGraphics. It scales CropWidth and
    ''' CropHeight in place, so afterwards those fields hold preview pixels.
    ''' </summary>
    Public Sub RedrawCropPreview()
        If FormloadCompleted = False Then Exit Sub
        If FormM.TabControl2.SelectedTab.Name = "TabPageCrop" Then
            LoadPublicvalues()
            FormM.PBxCropWindow.Refresh()
            If FormM.ChBxCropImage.Checked = True Then
                Dim StartX As Single, StartY As Single
                Dim ScaleFactor As Single = FormM.PBxCropWindow.Width / SelectedSize
                Dim CropLocTemp As Size = GetCropLocation(FormM.PBxCropWindow.Size, ScaleFactor)
                If CropLocUnit = "Pixels" Then
                    ' Both sides use the width factor: a 300-wide box with SelectedSize 1024 and
                    ' CropWidth 512 gives 150.
                    CropWidth = CropWidth * FormM.PBxCropWindow.Width / SelectedSize
                    CropHeight = CropHeight * FormM.PBxCropWindow.Width / SelectedSize
                Else
                    ' Percent widths use the box width and percent heights use the box height, so
                    ' a box that is not square changes the aspect.
                    CropWidth = Math.Round(FormM.PBxCropWindow.Width * CropWidth / 100, 0)
                    CropHeight = Math.Round(FormM.PBxCropWindow.Height * CropHeight / 100, 0)
                End If

                Dim MyG As Graphics = FormM.PBxCropWindow.CreateGraphics()
                With MyG
                    Dim MyPen As New Pen(Color.Black, 1)
                    Try
                        MyPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                        ' Anchoring matches CropImage: the rectangle's named corner or centre
                        ' lands on CropLocTemp.
                        Select Case CropLocRef
                            Case "Top Left"
                                .DrawRectangle(MyPen, CropLocTemp.Width, CropLocTemp.Height, CropWidth, CropHeight)
                            Case "Top Right"
                                .DrawRectangle(MyPen, CropLocTemp.Width - CropWidth, CropLocTemp.Height, CropWidth, CropHeight)
                            Case "Center"
                                StartX = CropLocTemp.Width - CropWidth / 2
                                StartY = CropLocTemp.Height - CropHeight / 2
                                .DrawRectangle(MyPen, StartX, StartY, CropWidth, CropHeight)
                            Case "Bottom Left"
                                StartY = CropLocTemp.Height - CropHeight
                                .DrawRectangle(MyPen, CropLocTemp.Width, StartY, CropWidth, CropHeight)
                            Case "Bottom Right"
                                StartX = CropLocTemp.Width - CropWidth
                                StartY = CropLocTemp.Height - CropHeight
                                .DrawRectangle(MyPen, StartX, StartY, CropWidth, CropHeight)
                        End Select
                    Finally
                        If Not (MyPen Is Nothing) Then
                            MyPen.Dispose()
                        End If
                    End Try
                    .Dispose()
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a new solid brush in the watermark colour, with WMTransp from 0 to 100 mapped to
    ''' alpha 0 to 255; for example, 40 gives 102. The caller must dispose the brush.
    ''' </summary>
    Public Function GetBrushForText() As System.Drawing.Brush
        Dim WMTranspFactor As Integer = WMTransp * 255 / 100
        Dim TextColour As Color = Color.FromArgb(WMTranspFactor, WMTextFontColor)
        Return New SolidBrush(TextColour)
    End Function
    ''' <summary>
    ''' Draws theString as an outline in theFontcolor, using a path built at 1.35 times the font
    ''' size, rounded; for example, 10 becomes 13.5 and rounds to 14. It switches the caller's
    ''' rendering hints to anti-alias. With theShadow, it first fills the path in light gray and
    ''' then leaves the Graphics translated by (-3, -3).
    ''' </summary>
    Public Sub DrawStringOutline(ByVal g As Graphics, ByVal theString As String, ByVal theFont As Font, ByVal theFontcolor As Color, ByVal theShadow As Boolean, ByVal x1 As Single, ByVal y1 As Single)
        With g
            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            .SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
            Using gp As New Drawing2D.GraphicsPath()
                Using BaseFont As New Font(theFont.Name, theFont.Size, theFont.Style)
                    Using BigFont As New Font(BaseFont.FontFamily, Math.Round(BaseFont.Size * 1.35, 0))
                        ' New Point converts the Single coordinates to Integer, so fractional
                        ' positions are rounded, and the text starts 2 pixels right of x1.
                        gp.AddString(theString, _
                                        BaseFont.FontFamily, _
                                        BaseFont.Style, _
                                        BigFont.Size, _
                                        New Point(x1 + 2, y1), _
                                        StringFormat.GenericTypographic())
                        If theShadow Then
                            .FillPath(Brushes.LightGray, gp)
                            .TranslateTransform(-3, -3)
                        End If
                        ' Filling with the transparent brush paints nothing, so only the pen
                        ' outline shows.
                        .FillPath(Brushes.Transparent, gp)
                        Using OutlinePen As New Pen(theFontcolor)
                            .DrawPath(OutlinePen, gp)
                        End Using
                    End Using
                End Using
            End Using
        End With
    End Sub
End Module
