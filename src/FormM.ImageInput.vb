' Collects a batch image job from the form: a source folder or a list of picked files, an output
' folder, and the formats to include, then starts BackgroundWorker1. BtnProcess_Click runs the
' steps in order: it checks how source and output overlap, calls CheckedNoErrorsOnFolders, has
' OpenFilesInPath build one DataTable of files with their target paths, marks the rows whose
' extension is enabled as Active and counts them into tot, then calls LoadPublicvalues and starts
' the worker. Turning BtnProcess off and on also locks and unlocks the inputs through
' BtnProcess_EnabledChanged. GetSize and GetCropSize turn combo and numeric-box values into sizes,
' and GetSize marshals its one UI write through Invoke.
Imports System.IO
Partial Public Class FormM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run one after another and a later failure replaces an earlier message, so with
    ''' both folders invalid the caller sees only the source message. Callers test for the literals
    ''' "NoError" and "SourceCouldbeOverwritten" and show any other value as an error text.
    ''' </summary>
    Public Function CheckedNoErrorsOnFolders(ByVal OutputPath As String, ByVal SourcePath As String) As String
        '******************************************************************************************************************
        ' Purpose:      Function to check if there is no error on the folderes(Source, Output) before processing
        '******************************************************************************************************************
        Dim Result As String = "NoError"

        If Directory.Exists(OutputPath) = False Then
            Result = "Invalid Output Folder!!!"
        End If

        If RBtnSFolder.Checked = True Then
            If Directory.Exists(SourcePath) = False Then
                Result = "Invalid Source Folder!!!"
            End If
        ElseIf RBtnSFiles.Checked = True Then
            ' The test is plain string equality of each file's folder with OutputPath, so
            ' C:\Out\a.jpg matches C:\Out but not C:\Out\ and any single match is enough.
            For Each iFile As String In LBoxSelFiles.Items
                Dim DirectoryName As String = Path.GetDirectoryName(iFile)

                If DirectoryName = OutputPath Then
                    Result = "SourceCouldbeOverwritten"
                End If
            Next
        End If

        Return Result
    End Function


    Private Sub BtnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProcess.Click
        '******************************************************************************************************************
        ' Purpose:      A. Checks the input Folders for errors
        '               B. Counts the total (selected) files for resizing
        '               C. Disables the controls and Starts the BackgroundWorker
        '******************************************************************************************************************
        FirstPicture = Nothing
        ' st takes the current time at the start of every run, before any check can exit.
        st = Now

        ''########A Checks the Input Folders for errors #########

        If RBtnSFolder.Checked = True Then
            ' The overlap checks apply only in folder mode with a source set; picked files are
            ' checked later by CheckedNoErrorsOnFolders.
            If TbxFolderPath.Text <> "" Then
                If ChBxSubFolders.Checked = True Then
                    ' InStr is a case-sensitive substring test. Both paths end in one separator
                    ' first, so C:\Photos\Out counts as inside source C:\Photos, and C:\Photos2
                    ' does not.
                    If InStr(1, TbxOutputFolder.Text & Path.DirectorySeparatorChar, TbxFolderPath.Text.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar) > 0 Then
                        MsgBox("The Output Folder cannot be within Source Folder!", MsgBoxStyle.Critical, MyAppname)
                        TbxOutputFolder.Text = ""
                        Exit Sub
                    End If
                Else
                    ' Without subfolders only the source folder itself is read, so only an
                    ' identical output folder is a risk, and the user may accept it.
                    If StrComp(TbxOutputFolder.Text, TbxFolderPath.Text) = 0 Then
                        Dim Msg As String = "Source Folder and  Output Folder are the same. The original images may be overwritten with the processed images." + vbCrLf + vbCrLf + _
                            "Click OK to continue..." + vbCrLf + vbCrLf + _
                            "Click Cancel to change the Output Folder..."

                        If MsgBox(Msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, MyAppname) = MsgBoxResult.Cancel Then
                            TbxOutputFolder.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ElapsedSec = 0
        Dim SourcePath As String = TbxFolderPath.Text
        Dim OutputPath As String = TbxOutputFolder.Text
        ' Both folders are checked for existence only after the overlap prompts, so a cancelled
        ' prompt never reaches these messages.
        Dim FoldersErrorResult As String = CheckedNoErrorsOnFolders(OutputPath, SourcePath)

        If FoldersErrorResult = "SourceCouldbeOverwritten" Then
            Dim Msg As String = "Some of the selected image files are from the Output Folder. These images may be overwritten with the processed images." + vbCrLf + vbCrLf + _
                "Click OK to continue..." + vbCrLf + vbCrLf + _
                "Click Cancel to change the Output Folder..."

            If MsgBox(Msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, MyAppname) = MsgBoxResult.Cancel Then
                TbxOutputFolder.Focus()
                Exit Sub
            End If

        ElseIf FoldersErrorResult <> "NoError" Then
            MsgBox(FoldersErrorResult, MsgBoxStyle.Critical, MyAppname)
            Exit Sub
        End If

        ''####### B Counts the total (selected) files for resizing ####

        If OpenFilesInPath(SourcePath) = False Then
            ' A False result means no table was bound; an empty output path gets its own message
            ' and any other failure the general one.
            If OutputPath = Nothing Then
                MsgBox("Please specify an Output Folder!!!", MsgBoxStyle.Critical, MyAppname)
                Exit Sub
            Else
                MsgBox("There has been error in retrieving the Information. Please Check the path and retry again.", MsgBoxStyle.Exclamation, MyAppname)
                Exit Sub
            End If
        End If

        ' An empty file list or an empty folder stops here silently, with BtnProcess still
        ' enabled.
        If DGVFiles.Rows.Count <= 0 Then
            Exit Sub
        End If

        '### Counting total files based on checked Extensions ##
        tot = 0
        ' An empty format falls back to .jpg so that a format is always set when the job starts.
        If CmbxOutputFormat.Text = "" Then
            CmbxOutputFormat.Text = ".jpg"
        End If

        ' Extensions are lowercased first, so a.JPG counts as .jpg. Each known format becomes
        ' Active only if its checkbox is ticked, .cr2 always does, and other extensions are left
        ' alone. Example: a.JPG, b.png, c.txt and d.cr2 with only the jpg box ticked give two
        ' Active rows and tot = 2.
        For Each Row As DataGridViewRow In DGVFiles.Rows
            Select Case LCase(Row.Cells("Extension").Value)
                Case ".jpg"
                    If ChBxjpg.Checked = True Then
                        Row.Cells("Status").Value = "Active"
                    End If
                Case ".png"
                    If Chbxpng.Checked = True Then
                        Row.Cells("Status").Value = "Active"
                    End If
                Case ".bmp"
                    If Chbxbmp.Checked = True Then
                        Row.Cells("Status").Value = "Active"
                    End If
                Case ".gif"
                    If Chbxgif.Checked = True Then
                        Row.Cells("Status").Value = "Active"
                    End If
                Case ".tif"
                    If Chbxtif.Checked = True Then
                        Row.Cells("Status").Value = "Active"
                    End If
                Case ".cr2"
                    Row.Cells("Status").Value = "Active"
                Case Else

            End Select
            ' The table is new on every run, so a row left unmarked still holds DBNull and is
            ' skipped before the string comparison.
            If IsDBNull(Row.Cells("Status").Value) Then
            Else
                If Row.Cells("Status").Value = "Active" Then
                    tot += 1
                End If
            End If
        Next

        ' tot counts only Active rows, not every row in the grid.
        LblTotalFilesCount.Text = tot

        ''####### C Disables the controls and Starts the BackgroundWorker####

        BtnCancel.Enabled = True
        ' Disabling BtnProcess fires BtnProcess_EnabledChanged, which makes the source and output
        ' inputs read-only for the run.
        BtnProcess.Enabled = False

        Me.TabMain.SelectTab("TabPageStatus")

        ' LoadPublicvalues runs on the UI thread before the worker starts.
        LoadPublicvalues()

        ' Cancellation is turned on before the worker starts, so CancelAsync from the closing
        ' handler can reach this run.
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Each OK adds the chosen files after those already listed; the list is not cleared and
    ''' duplicates are kept.
    ''' </summary>
    Private Sub BtnSelFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelFiles.Click
        '******************************************************************************************************************
        ' Purpose:      Browses and adds selected files to the Listbox (LBoxSelFiles)
        '******************************************************************************************************************
        With OpenFileDialog1
            .Title = "Select Image Files"
            If .ShowDialog() = DialogResult.OK Then
                For Each strFileName As String In .FileNames
                    LBoxSelFiles.Items.Add(strFileName)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Picking a source applies the same containment test as BtnProcess even without subfolders,
    ''' and since equal paths count as contained, choosing the output folder as source also clears
    ''' the output box.
    ''' </summary>
    Private Sub BtnBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseFolder.Click
        '******************************************************************************************************************
        ' Purpose:      Browse and add Folder to TbxFolderPath (TextBox Folderpath)
        '******************************************************************************************************************
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            TbxFolderPath.Text = FolderBrowserDialog1.SelectedPath
            If TbxFolderPath.Text <> "" Then
                If InStr(1, TbxOutputFolder.Text & Path.DirectorySeparatorChar, TbxFolderPath.Text.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar) > 0 Then
                    MsgBox("The Output Folder cannot be within Source Folder!!!", MsgBoxStyle.Critical, MyAppname)
                    TbxOutputFolder.Text = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills a DataTable with one row per file, giving the row's number, path parts, size and
    ''' target path, then binds it to DGVFiles and to FormViewData's grid. Any exception ends in the
    ''' empty Catch, which returns False with no message and leaves both grids as they were.
    ''' </summary>
    Public Function OpenFilesInPath(ByVal NewPath As String) As Boolean
        '******************************************************************************************************************
        ' Purpose:      Creates A Datatable and Fill the DatagridView (DGVFiles)
        '******************************************************************************************************************
        Dim Result As Boolean = False

        Try
            Dim dt As New DataTable

            ' Columns added by name alone hold text, so Count and Size are stored as strings.
            dt.Columns.Add("Count")
            dt.Columns.Add("FullFileName")
            dt.Columns.Add("FilePath")
            dt.Columns.Add("FileName")
            dt.Columns.Add("Extension")
            dt.Columns.Add("Size")
            dt.Columns.Add("Status")
            dt.Columns.Add("New_Location")
            dt.Columns.Add("New_FileName")

            '##############################################################

            Dim OutputPath As String
            Dim fulllocationname As String
            Dim OriginalPath As String = TbxFolderPath.Text
            ' A trailing separator, as on a drive root such as C:\, is not counted, so each tail
            ' below starts with its separator.
            Dim OriginalPathLen As Integer = Len(OriginalPath.TrimEnd(Path.DirectorySeparatorChar))
            OutputPath = TbxOutputFolder.Text
            ' Exit Function returns False here, after the message is shown.
            If OutputPath = Nothing Then
                MsgBox("Please specify an Output Folder!!!", MsgBoxStyle.Critical, MyAppname)
                Exit Function
            End If

            ''#########Code for Loading both All Listed files and All Files in Folder#####

            If RBtnSFiles.Checked = True Then
                ' Row numbers start at 1 on every load.
                Dim count As Integer
                For Each Item As Object In LBoxSelFiles.Items
                    Dim filepath As String = Item
                    Dim DirectoryName As String = Path.GetDirectoryName(filepath)
                    ' In file mode the prefix length comes from each file's own folder, so each
                    ' tail is just the separator and file name and all picked files land directly
                    ' in the output folder.
                    OriginalPathLen = Len(DirectoryName.TrimEnd(Path.DirectorySeparatorChar))
                    Dim FI As New FileInfo(filepath)
                    count = count + 1
                    Dim dr As DataRow = dt.NewRow()
                    dr("FullFileName") = filepath
                    dr("FilePath") = DirectoryName
                    dr("FileName") = FI.Name
                    dr("Extension") = FI.Extension
                    ' CInt throws OverflowException for a length above Integer.MaxValue, which
                    ' ends the whole load through the Catch.
                    dr("Size") = CInt(FI.Length)
                    dr("Count") = count
                    ' Example: source C:\Photos gives a prefix length of 9, so
                    ' C:\Photos\Trip\a.jpg leaves \Trip\a.jpg and New_Location becomes
                    ' C:\Out\Trip\a.jpg.
                    Dim partialfilename As String = Microsoft.VisualBasic.Right(FI.FullName, Len(FI.FullName) - OriginalPathLen)
                    fulllocationname = OutputPath & partialfilename
                    dr("New_Location") = fulllocationname
                    dt.Rows.Add(dr)
                Next
            ElseIf RBtnSFolder.Checked = True Then
                ' Folder mode walks the tree breadth first. patharray lists folders in the order
                ' found, slot 0 holding the source; cntax is the slot now being scanned and pcount
                ' the last slot filled.
                Dim OrgPathDir As New DirectoryInfo(OriginalPath)
                ' The array starts with 101 slots, indexes 0 to 100.
                Dim patharray(100)
                Dim pcount As Integer
                Dim count As Integer
                patharray(pcount) = OriginalPath
                If ChBxSubFolders.Checked = True Then
                    Dim cntax As Integer
                    ' Example: source P holds A and B, and A holds C. Scanning P fills slots 1 and
                    ' 2; since 2 > 0, A is scanned and C goes to slot 3; B and then C are scanned,
                    ' and when cntax reaches 3 the loop ends.
                    Do
                        For Each SubFolder As DirectoryInfo In OrgPathDir.GetDirectories()
                            pcount += 1
                            ' Once pcount reaches 100 the array grows by one slot per new folder,
                            ' keeping the entries already stored.
                            If pcount >= 100 Then
                                ReDim Preserve patharray(pcount + 1)
                            End If
                            patharray(pcount) = SubFolder.FullName
                            Dim removedpathname As String = Microsoft.VisualBasic.Right(SubFolder.FullName, Len(SubFolder.FullName) - OriginalPathLen)
                            Dim newoutputfoldername As String = OutputPath & removedpathname
                            ' The output tree is built during the walk, before any file is listed,
                            ' so folders are made even where no image will be written;
                            ' CreateDirectory also makes any missing parents.
                            If Directory.Exists(newoutputfoldername) = False Then
                                Directory.CreateDirectory(newoutputfoldername)
                            End If
                        Next
                        If pcount > cntax Then
                            OrgPathDir = New DirectoryInfo(patharray(cntax + 1))
                            cntax = cntax + 1
                        Else
                            Exit Do
                        End If
                    Loop
                End If
                ' Without subfolders pcount stays 0, so only the source folder is read.
                For iw As Integer = 0 To pcount
                    OrgPathDir = New DirectoryInfo(patharray(iw))
                    ' GetFiles lists only that one folder and every extension; the choice of
                    ' formats happens later in BtnProcess_Click.
                    Dim FiX As FileInfo() = OrgPathDir.GetFiles("*.*")
                    For Each X As FileInfo In FiX
                        ' Read-only files are skipped entirely, so they never get a row or a
                        ' number.
                        If X.IsReadOnly = True Then
                        Else
                            count = count + 1
                            Dim dr As DataRow = dt.NewRow()
                            dr("FullFileName") = X.FullName
                            dr("FilePath") = patharray(iw)
                            dr("FileName") = X.Name
                            dr("Extension") = X.Extension
                            dr("Size") = CInt(X.Length)
                            dr("Count") = count
                            Dim partialfilename As String = Microsoft.VisualBasic.Right(X.FullName, Len(X.FullName) - OriginalPathLen)
                            fulllocationname = OutputPath & partialfilename
                            dr("New_Location") = fulllocationname
                            dt.Rows.Add(dr)
                        End If
                    Next
                Next
            End If
            ' Both grids are cleared, then bound to the same DataTable instance.
            DGVFiles.DataSource = Nothing
            DGVFiles.DataSource = dt
            FormViewData.DGVFiles.DataSource = Nothing
            FormViewData.DGVFiles.DataSource = dt
            ' True is set only after both grids are bound.
            Result = True
        Catch ex As Exception

        End Try

        Return Result
    End Function

    ''' <summary>
    ''' After the output is picked it gets the same containment test, and a path inside or equal to
    ''' the source is cleared at once.
    ''' </summary>
    Private Sub BtnBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseOutput.Click
        '******************************************************************************************************************
        ' Purpose:      Browse and add Folder to TbxOutputFolder (TextBox Output Folder)
        '******************************************************************************************************************
        Dim result As DialogResult = FolderBrowserDialog2.ShowDialog()

        If result = DialogResult.OK Then
            TbxOutputFolder.Text = FolderBrowserDialog2.SelectedPath
            If TbxFolderPath.Text <> "" Then
                If InStr(1, TbxOutputFolder.Text & Path.DirectorySeparatorChar, TbxFolderPath.Text.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar) > 0 Then
                    MsgBox("The Output Folder cannot be within Source Folder!!!", MsgBoxStyle.Critical, MyAppname)
                    TbxOutputFolder.Text = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' ShowPreview is True only while the modal preview dialog is open; BtnProcess_EnabledChanged
    ''' reads it to reset the preview picture.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        '******************************************************************************************************************
        ' Purpose:      Shows the Base Size and Cropping Locations on the Picture
        '******************************************************************************************************************
        ShowPreview = True

        FrmPreview.ShowDialog()
        FrmPreview.PBxPreview.Image = Nothing
        FrmPreview.PBxPreview.WaitOnLoad = False
        Try
            FrmPreview.PBxPreview.Load(Application.ExecutablePath)
        Catch ex As Exception
        End Try
        ' Disposing the default instance makes the next use of FrmPreview create a new form.
        FrmPreview.Dispose()

        ShowPreview = False

    End Sub

    ''' <summary>
    ''' In Pixels mode the box values are scaled by ResizeFactor, so 200 with a factor of 0.5 gives
    ''' 100; otherwise they are percentages of ModImageSiz, so 40 on a 1000 by 800 image gives 400
    ''' by 320.
    ''' </summary>
    Public Function GetCropSize(ByRef ModImageSiz As Size, ByVal ResizeFactor As Single) As Size
        '******************************************************************************************************************
        ' Purpose:      Returns the Crop Size (CropPara = BitmapImage.Clone(CropRect, BitmapImage.PixelFormat))
        '******************************************************************************************************************
        Dim CrpWidth As Single
        Dim CrpHeight As Single

        ' The minimums are only starting values; the Try overwrites them.
        CrpWidth = NUDCropWidth.Minimum
        CrpHeight = NUDCropHeight.Minimum

        Try
            CrpWidth = CInt(NUDCropWidth.Value)
            CrpHeight = CInt(NUDCropHeight.Value)

            ' Any CropLocUnit text other than exactly "Pixels" is read as percent.
            If CropLocUnit = "Pixels" Then
                CrpWidth = CrpWidth * ResizeFactor
                CrpHeight = CrpHeight * ResizeFactor
            Else
                CrpWidth = Math.Round(ModImageSiz.Width * CrpWidth / 100, 0)
                CrpHeight = Math.Round(ModImageSiz.Height * CrpHeight / 100, 0)
            End If

        Catch ex As Exception
            CrpWidth = 0
        End Try

        ' Only the width is checked, so a failure or a zero width yields 10 by 10, while a zero
        ' height with a nonzero width is passed on unchanged.
        If CrpWidth = 0 Then
            CrpWidth = 10
            CrpHeight = 10
        End If

        ' The Single values convert to Integer when the Size is built.
        Return New Size(CrpWidth, CrpHeight)

    End Function

    ''' <summary>
    ''' "Same Size" returns 1 by 1 rather than real dimensions, and a number returns a square, so
    ''' "800" gives 800 by 800. Text that CInt cannot read, or a zero, falls back to DefaultOpSize.
    ''' </summary>
    Public Function GetSize() As Size

        '******************************************************************************************************************
        ' Purpose:      Returns the Base Size (Bitmap_Orig = Bitmap_Orig.GetThumbnailImage(wid, hig, Nothing, Nothing))
        '******************************************************************************************************************

        Dim Width As Single = 0
        Dim Height As Single = 0
        Select Case CmBxSelectSize.Text
            Case "Same Size"
                Width = 1
                Height = 1
            Case Else
                Try
                    Width = CInt(CmBxSelectSize.Text)
                    Height = Width

                Catch ex As Exception
                    Width = 0
                End Try

        End Select

        If Width = 0 Then
            Width = DefaultOpSize
            Height = DefaultOpSize
            ' The combo is rewritten so it shows the size actually used, on the UI thread that
            ' owns it.
            Invoke(Sub() CmBxSelectSize.Text = DefaultOpSize)
        End If

        Return New Size(Width, Height)
    End Function

    ''' <summary>
    ''' Defaults are set first, FormloadCompleted is raised after them, and Licencing.intialload
    ''' runs last.
    ''' </summary>
    Private Sub FormM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmBxSelectSize.Text = DefaultOpSize
        CmbxOutputFormat.Text = ".jpg"
        ToolStripStatusText1.Text = "Ready"
        RBtnNoWM.Checked = True
        NUDWMSizMax.Value = 50
        FormloadCompleted = True
        Licencing.intialload()
    End Sub

    ''' <summary>
    ''' BtnProcess being disabled marks a run in progress; Preview is usable only then, and Reset
    ''' and the path controls only when idle.
    ''' </summary>
    Private Sub BtnProcess_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProcess.EnabledChanged
        '******************************************************************************************************************
        ' Purpose:      Enabling or Disbaling the controls based on Button States
        '******************************************************************************************************************

        If BtnProcess.Enabled = False Then
            TbxFolderPath.ReadOnly = True
            TbxOutputFolder.ReadOnly = True
            BtnBrowseFolder.Enabled = False
            BtnBrowseOutput.Enabled = False
            BtnOpenSource.Enabled = False
            CmbxOutputFormat.Enabled = False
            CmBxSelectSize.Enabled = False
            GroupBox1.Enabled = False
            BtnPreview.Enabled = True
            BtnReset.Enabled = False
        Else
            TbxFolderPath.ReadOnly = False
            TbxOutputFolder.ReadOnly = False
            BtnBrowseFolder.Enabled = True
            BtnBrowseOutput.Enabled = True
            BtnOpenSource.Enabled = True
            CmbxOutputFormat.Enabled = True
            CmBxSelectSize.Enabled = True
            GroupBox1.Enabled = True
            BtnPreview.Enabled = False
            BtnReset.Enabled = True

            Try
                ' When a run ends while the preview dialog is open, its picture is cleared; any
                ' error in that reload is absorbed.
                If ShowPreview = True Then
                    FrmPreview.PBxPreview.Image = Nothing
                    FrmPreview.PBxPreview.WaitOnLoad = False
                    FrmPreview.PBxPreview.Load(Application.ExecutablePath)
                End If
            Catch ex As Exception
            End Try
        End If


    End Sub

    Private Sub FormM_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Validated
        ' Each time the form is validated, focus goes back to the output folder box.
        TbxOutputFolder.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub CmBxSelectSize_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmBxSelectSize.SelectedValueChanged
        ' Choosing "Custom" empties the box so a number can be typed; GetSize then parses that
        ' text.
        If CmBxSelectSize.Text = "Custom" Then
            CmBxSelectSize.Text = Nothing
            CmBxSelectSize.Focus()
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Disposing the default instance gives a fresh About box on the next open.
        AboutBox1.ShowDialog()
        AboutBox1.Dispose()
    End Sub

    Private Sub LoadPreviousFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPreviousFoldersToolStripMenuItem.Click

        ' GetSetting reads values saved under MyAppname in the registry; a missing value returns
        ' "" and simply blanks its box, so the Catch covers other read failures.
        Try
            TbxOutputFolder.Text = GetSetting(MyAppname, "Class", "PrevOutFolder", "")
            TbxFolderPath.Text = GetSetting(MyAppname, "Class", "PrevSourceFolder", "")
            CmbxOutputFormat.Text = GetSetting(MyAppname, "Class", "PrevFormat", "")
            CmBxSelectSize.Text = GetSetting(MyAppname, "Class", "PrevSize", "")
        Catch ex As Exception
            MsgBox("No Data saved!", MsgBoxStyle.Exclamation, MyAppname)
        End Try

    End Sub

    ''' <summary>
    ''' Process.Start on an existing folder path opens it in the shell; the existence check guards
    ''' an empty or stale path.
    ''' </summary>
    Private Sub BtnOpenSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenSource.Click
        Dim FolderPath As String = TbxFolderPath.Text
        If Directory.Exists(FolderPath) = False Then
            MsgBox("Invalid Source Folder!", MsgBoxStyle.Critical, MyAppname)
            Exit Sub
        End If
        Process.Start(FolderPath)
    End Sub

    Private Sub BtnOpenOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenOutput.Click
        Dim FolderPath As String = TbxOutputFolder.Text
        If Directory.Exists(FolderPath) = False Then
            MsgBox("Invalid Output Folder!", MsgBoxStyle.Critical, MyAppname)
            Exit Sub
        End If
        Process.Start(FolderPath)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close goes through FormM_FormClosing, so the exit confirmation applies here as well.
        Me.Close()
    End Sub

    Private Sub FormM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim q As MsgBoxResult = MsgBox("Do you want to exit?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Exit " & MyAppname & "?")

        ' Any answer but Yes keeps the form open and a running job going.
        If q <> MsgBoxResult.Yes Then
            e.Cancel = True
        Else
            Try
                ' A running job is asked to stop. The Try absorbs the exception CancelAsync raises
                ' when cancellation is not supported.
                BackgroundWorker1.CancelAsync()
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub LblSaveTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each of the PictureBox1 to PictureBox4 handlers only shows a fixed help message.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MsgBox("Select the Source Folder or Image Files to be processed." & vbCrLf & vbCrLf & _
            "All the images in the Source folder / Selected images  will be processed.", MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        MsgBox("Select the Folder to save the processed images." & vbCrLf & vbCrLf & _
            "The images will be overwritten if a same filename is already available in the folder.", _
         MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        MsgBox("Select the Maximum Dimension (Pixels) of the Output Image." & vbCrLf & vbCrLf & _
            "The image will be resized maintaining the aspect ratio.", _
         MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        MsgBox("All the images will be processed and saved on this selected format.", MsgBoxStyle.Information, MyAppname)
    End Sub

    Private Sub BtnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' CancelAsync only raises the worker's CancellationPending flag; the worker has to
            ' check it for the run to stop.
            BackgroundWorker1.CancelAsync()
        Catch ex As Exception

        End Try

    End Sub

End Class
