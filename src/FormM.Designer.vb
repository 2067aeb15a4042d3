Partial Class FormM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormM))
        Me.TbxFolderPath = New System.Windows.Forms.TextBox()
        Me.BtnBrowseFolder = New System.Windows.Forms.Button()
        Me.TbxOutputFolder = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnBrowseOutput = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChBxCompress = New System.Windows.Forms.CheckBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.BtnOpenOutput = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Chbxtif = New System.Windows.Forms.CheckBox()
        Me.Chbxgif = New System.Windows.Forms.CheckBox()
        Me.Chbxbmp = New System.Windows.Forms.CheckBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Chbxpng = New System.Windows.Forms.CheckBox()
        Me.ChBxjpg = New System.Windows.Forms.CheckBox()
        Me.CmbxOutputFormat = New System.Windows.Forms.ComboBox()
        Me.CmBxSelectSize = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChBxSubFolders = New System.Windows.Forms.CheckBox()
        Me.LBoxSelFiles = New System.Windows.Forms.ListBox()
        Me.RBtnSFolder = New System.Windows.Forms.RadioButton()
        Me.RBtnSFiles = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnErase = New System.Windows.Forms.Button()
        Me.BtnSelFiles = New System.Windows.Forms.Button()
        Me.BtnOpenSource = New System.Windows.Forms.Button()
        Me.BtnProcess = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPreviousFoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TBxCurrentFile = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LblElapsed = New System.Windows.Forms.Label()
        Me.LblProcessFilesCount = New System.Windows.Forms.Label()
        Me.LblDura = New System.Windows.Forms.Label()
        Me.LblRemainingName = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblTotalFilesCount = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBxImageHeight = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBxImageWidth = New System.Windows.Forms.TextBox()
        Me.TbxFileName = New System.Windows.Forms.TextBox()
        Me.TbxFileSize = New System.Windows.Forms.TextBox()
        Me.DGVFiles = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NUDReplStart = New System.Windows.Forms.NumericUpDown()
        Me.NUDReplChar = New System.Windows.Forms.NumericUpDown()
        Me.NUDRenameBetAft = New System.Windows.Forms.NumericUpDown()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabAdvanced = New System.Windows.Forms.TabPage()
        Me.LblMouseDown = New System.Windows.Forms.Label()
        Me.LblPBxBotRight = New System.Windows.Forms.Label()
        Me.LblPBxTopLeft = New System.Windows.Forms.Label()
        Me.LabelProVersion = New System.Windows.Forms.Label()
        Me.LblMouseMove = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageWaterMark = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageData = New System.Windows.Forms.TabPage()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.BtnFont2 = New System.Windows.Forms.Button()
        Me.PBxWMSelImage = New System.Windows.Forms.PictureBox()
        Me.CmBxWMExif = New System.Windows.Forms.ComboBox()
        Me.BtnFont = New System.Windows.Forms.Button()
        Me.RBtnWMExif = New System.Windows.Forms.RadioButton()
        Me.LblWMTextSample = New System.Windows.Forms.Label()
        Me.LblWMPictureFile = New System.Windows.Forms.Label()
        Me.RBtnWMPicture = New System.Windows.Forms.RadioButton()
        Me.RBtnNoWM = New System.Windows.Forms.RadioButton()
        Me.TBxWMText = New System.Windows.Forms.TextBox()
        Me.RBtnWMText = New System.Windows.Forms.RadioButton()
        Me.TabPageLoc = New System.Windows.Forms.TabPage()
        Me.PBxSamplePreview = New System.Windows.Forms.PictureBox()
        Me.PanelLoc = New System.Windows.Forms.Panel()
        Me.ChBxOutline = New System.Windows.Forms.CheckBox()
        Me.NUDWMSizMax = New System.Windows.Forms.NumericUpDown()
        Me.NUDWMLocY = New System.Windows.Forms.NumericUpDown()
        Me.NUDWMLocX = New System.Windows.Forms.NumericUpDown()
        Me.NUDWMTransp = New System.Windows.Forms.NumericUpDown()
        Me.CmBxWMLocRef = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmBxWMLocUnit = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPageRename = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.RBtnRNRepl = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.RBtnRNBetw = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.RBtnRNEnd = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.RBtnRenameNo = New System.Windows.Forms.RadioButton()
        Me.RBtnRNBeg = New System.Windows.Forms.RadioButton()
        Me.TbxRenameTxt = New System.Windows.Forms.TextBox()
        Me.TabPageCrop = New System.Windows.Forms.TabPage()
        Me.PBxCropWindow = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ChBxCropImage = New System.Windows.Forms.CheckBox()
        Me.NUDCropHeight = New System.Windows.Forms.NumericUpDown()
        Me.NUDCropWidth = New System.Windows.Forms.NumericUpDown()
        Me.NUDCropY = New System.Windows.Forms.NumericUpDown()
        Me.NUDCropX = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmBxCropUnit = New System.Windows.Forms.ComboBox()
        Me.CmBxCropRef = New System.Windows.Forms.ComboBox()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.TabPageStatus = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblNewFilename = New System.Windows.Forms.Label()
        Me.PBxThumbnail = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusText1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGVFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDReplStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDReplChar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDRenameBetAft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabAdvanced.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageWaterMark.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageData.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBxWMSelImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageLoc.SuspendLayout()
        CType(Me.PBxSamplePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLoc.SuspendLayout()
        CType(Me.NUDWMSizMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDWMLocY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDWMLocX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDWMTransp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageRename.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCrop.SuspendLayout()
        CType(Me.PBxCropWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCropHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCropWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCropY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCropX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PBxThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbxFolderPath
        '
        Me.TbxFolderPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxFolderPath.Location = New System.Drawing.Point(68, 19)
        Me.TbxFolderPath.Name = "TbxFolderPath"
        Me.TbxFolderPath.Size = New System.Drawing.Size(368, 21)
        Me.TbxFolderPath.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TbxFolderPath, "Copy and Paste Folder Path or Click Browse to select")
        '
        'BtnBrowseFolder
        '
        Me.BtnBrowseFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnBrowseFolder.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowseFolder.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.BtnBrowseFolder.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnBrowseFolder.Location = New System.Drawing.Point(439, 20)
        Me.BtnBrowseFolder.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnBrowseFolder.Name = "BtnBrowseFolder"
        Me.BtnBrowseFolder.Size = New System.Drawing.Size(23, 21)
        Me.BtnBrowseFolder.TabIndex = 1
        Me.BtnBrowseFolder.Text = "..."
        Me.BtnBrowseFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnBrowseFolder, "Browse to select folder")
        Me.BtnBrowseFolder.UseVisualStyleBackColor = True
        '
        'TbxOutputFolder
        '
        Me.TbxOutputFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxOutputFolder.Location = New System.Drawing.Point(4, 177)
        Me.TbxOutputFolder.Name = "TbxOutputFolder"
        Me.TbxOutputFolder.Size = New System.Drawing.Size(433, 21)
        Me.TbxOutputFolder.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TbxOutputFolder, "Copy and Paste Folder Path or Click Browse to select")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Output Folder"
        '
        'BtnBrowseOutput
        '
        Me.BtnBrowseOutput.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnBrowseOutput.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowseOutput.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.BtnBrowseOutput.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnBrowseOutput.Location = New System.Drawing.Point(440, 177)
        Me.BtnBrowseOutput.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnBrowseOutput.Name = "BtnBrowseOutput"
        Me.BtnBrowseOutput.Size = New System.Drawing.Size(23, 21)
        Me.BtnBrowseOutput.TabIndex = 3
        Me.BtnBrowseOutput.Text = "..."
        Me.BtnBrowseOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnBrowseOutput, "Browse to select folder")
        Me.BtnBrowseOutput.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ChBxCompress)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.BtnOpenOutput)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.CmbxOutputFormat)
        Me.Panel1.Controls.Add(Me.CmBxSelectSize)
        Me.Panel1.Controls.Add(Me.BtnBrowseOutput)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TbxOutputFolder)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 298)
        Me.Panel1.TabIndex = 4
        '
        'ChBxCompress
        '
        Me.ChBxCompress.AutoSize = True
        Me.ChBxCompress.Checked = True
        Me.ChBxCompress.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBxCompress.Location = New System.Drawing.Point(198, 205)
        Me.ChBxCompress.Name = "ChBxCompress"
        Me.ChBxCompress.Size = New System.Drawing.Size(72, 17)
        Me.ChBxCompress.TabIndex = 22
        Me.ChBxCompress.Text = "Compress"
        Me.ChBxCompress.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(80, 250)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 20
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(79, 160)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'BtnOpenOutput
        '
        Me.BtnOpenOutput.Image = CType(resources.GetObject("BtnOpenOutput.Image"), System.Drawing.Image)
        Me.BtnOpenOutput.Location = New System.Drawing.Point(463, 177)
        Me.BtnOpenOutput.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnOpenOutput.Name = "BtnOpenOutput"
        Me.BtnOpenOutput.Size = New System.Drawing.Size(23, 21)
        Me.BtnOpenOutput.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.BtnOpenOutput, "Open Output Folder")
        Me.BtnOpenOutput.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(156, 206)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Chbxtif)
        Me.GroupBox1.Controls.Add(Me.Chbxgif)
        Me.GroupBox1.Controls.Add(Me.Chbxbmp)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.Chbxpng)
        Me.GroupBox1.Controls.Add(Me.ChBxjpg)
        Me.GroupBox1.Location = New System.Drawing.Point(292, 206)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 90)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Image Types"
        '
        'Chbxtif
        '
        Me.Chbxtif.AutoSize = True
        Me.Chbxtif.Checked = True
        Me.Chbxtif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chbxtif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chbxtif.Location = New System.Drawing.Point(6, 68)
        Me.Chbxtif.Name = "Chbxtif"
        Me.Chbxtif.Size = New System.Drawing.Size(38, 19)
        Me.Chbxtif.TabIndex = 11
        Me.Chbxtif.Text = ".tif"
        Me.Chbxtif.UseVisualStyleBackColor = True
        '
        'Chbxgif
        '
        Me.Chbxgif.AutoSize = True
        Me.Chbxgif.Checked = True
        Me.Chbxgif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chbxgif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chbxgif.Location = New System.Drawing.Point(103, 19)
        Me.Chbxgif.Name = "Chbxgif"
        Me.Chbxgif.Size = New System.Drawing.Size(42, 19)
        Me.Chbxgif.TabIndex = 11
        Me.Chbxgif.Text = ".gif"
        Me.Chbxgif.UseVisualStyleBackColor = True
        '
        'Chbxbmp
        '
        Me.Chbxbmp.AutoSize = True
        Me.Chbxbmp.Checked = True
        Me.Chbxbmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chbxbmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chbxbmp.Location = New System.Drawing.Point(103, 46)
        Me.Chbxbmp.Name = "Chbxbmp"
        Me.Chbxbmp.Size = New System.Drawing.Size(54, 19)
        Me.Chbxbmp.TabIndex = 10
        Me.Chbxbmp.Text = ".bmp"
        Me.Chbxbmp.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(103, -1)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.TabIndex = 15
        Me.PictureBox8.TabStop = False
        '
        'Chbxpng
        '
        Me.Chbxpng.AutoSize = True
        Me.Chbxpng.Checked = True
        Me.Chbxpng.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chbxpng.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chbxpng.Location = New System.Drawing.Point(6, 44)
        Me.Chbxpng.Name = "Chbxpng"
        Me.Chbxpng.Size = New System.Drawing.Size(50, 19)
        Me.Chbxpng.TabIndex = 9
        Me.Chbxpng.Text = ".png"
        Me.Chbxpng.UseVisualStyleBackColor = True
        '
        'ChBxjpg
        '
        Me.ChBxjpg.AutoSize = True
        Me.ChBxjpg.Checked = True
        Me.ChBxjpg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBxjpg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChBxjpg.Location = New System.Drawing.Point(6, 19)
        Me.ChBxjpg.Name = "ChBxjpg"
        Me.ChBxjpg.Size = New System.Drawing.Size(46, 19)
        Me.ChBxjpg.TabIndex = 8
        Me.ChBxjpg.Text = ".jpg"
        Me.ChBxjpg.UseVisualStyleBackColor = True
        '
        'CmbxOutputFormat
        '
        Me.CmbxOutputFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbxOutputFormat.FormattingEnabled = True
        Me.CmbxOutputFormat.Items.AddRange(New Object() {".JPG", ".PNG", ".BMP"})
        Me.CmbxOutputFormat.Location = New System.Drawing.Point(4, 268)
        Me.CmbxOutputFormat.Name = "CmbxOutputFormat"
        Me.CmbxOutputFormat.Size = New System.Drawing.Size(266, 23)
        Me.CmbxOutputFormat.TabIndex = 7
        '
        'CmBxSelectSize
        '
        Me.CmBxSelectSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmBxSelectSize.FormattingEnabled = True
        Me.CmBxSelectSize.Items.AddRange(New Object() {"16", "20", "25", "40", "60", "80", "100", "200", "250", "300", "500", "600", "750", "768", "800", "1024", "1250", "1360", "1366", "1500", "2048", "Custom", "Same Size"})
        Me.CmBxSelectSize.Location = New System.Drawing.Point(4, 224)
        Me.CmBxSelectSize.Name = "CmBxSelectSize"
        Me.CmBxSelectSize.Size = New System.Drawing.Size(266, 23)
        Me.CmBxSelectSize.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 252)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Output Format"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 206)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Size (Max. Dimension in Pixels)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChBxSubFolders)
        Me.GroupBox2.Controls.Add(Me.LBoxSelFiles)
        Me.GroupBox2.Controls.Add(Me.RBtnSFolder)
        Me.GroupBox2.Controls.Add(Me.RBtnSFiles)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.BtnErase)
        Me.GroupBox2.Controls.Add(Me.BtnSelFiles)
        Me.GroupBox2.Controls.Add(Me.BtnBrowseFolder)
        Me.GroupBox2.Controls.Add(Me.BtnOpenSource)
        Me.GroupBox2.Controls.Add(Me.TbxFolderPath)
        Me.GroupBox2.Location = New System.Drawing.Point(1, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(489, 151)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Source"
        '
        'ChBxSubFolders
        '
        Me.ChBxSubFolders.AutoSize = True
        Me.ChBxSubFolders.Location = New System.Drawing.Point(68, 46)
        Me.ChBxSubFolders.Name = "ChBxSubFolders"
        Me.ChBxSubFolders.Size = New System.Drawing.Size(120, 17)
        Me.ChBxSubFolders.TabIndex = 20
        Me.ChBxSubFolders.Text = "Include Sub Folders"
        Me.ChBxSubFolders.UseVisualStyleBackColor = True
        '
        'LBoxSelFiles
        '
        Me.LBoxSelFiles.AllowDrop = True
        Me.LBoxSelFiles.BackColor = System.Drawing.SystemColors.Control
        Me.LBoxSelFiles.Enabled = False
        Me.LBoxSelFiles.FormattingEnabled = True
        Me.LBoxSelFiles.Location = New System.Drawing.Point(68, 67)
        Me.LBoxSelFiles.Name = "LBoxSelFiles"
        Me.LBoxSelFiles.Size = New System.Drawing.Size(368, 82)
        Me.LBoxSelFiles.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.LBoxSelFiles, "Click Browse or Drag & Drop Image files ")
        '
        'RBtnSFolder
        '
        Me.RBtnSFolder.AutoSize = True
        Me.RBtnSFolder.Checked = True
        Me.RBtnSFolder.Location = New System.Drawing.Point(6, 21)
        Me.RBtnSFolder.Name = "RBtnSFolder"
        Me.RBtnSFolder.Size = New System.Drawing.Size(54, 17)
        Me.RBtnSFolder.TabIndex = 6
        Me.RBtnSFolder.TabStop = True
        Me.RBtnSFolder.Text = "Folder"
        Me.RBtnSFolder.UseVisualStyleBackColor = True
        '
        'RBtnSFiles
        '
        Me.RBtnSFiles.AutoSize = True
        Me.RBtnSFiles.Location = New System.Drawing.Point(6, 67)
        Me.RBtnSFiles.Name = "RBtnSFiles"
        Me.RBtnSFiles.Size = New System.Drawing.Size(46, 17)
        Me.RBtnSFiles.TabIndex = 6
        Me.RBtnSFiles.Text = "Files"
        Me.RBtnSFiles.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(79, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'BtnErase
        '
        Me.BtnErase.Enabled = False
        Me.BtnErase.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnErase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnErase.Image = CType(resources.GetObject("BtnErase.Image"), System.Drawing.Image)
        Me.BtnErase.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnErase.Location = New System.Drawing.Point(439, 88)
        Me.BtnErase.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnErase.Name = "BtnErase"
        Me.BtnErase.Size = New System.Drawing.Size(23, 21)
        Me.BtnErase.TabIndex = 1
        Me.BtnErase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnErase, "Clear List")
        Me.BtnErase.UseVisualStyleBackColor = True
        '
        'BtnSelFiles
        '
        Me.BtnSelFiles.Enabled = False
        Me.BtnSelFiles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSelFiles.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSelFiles.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.BtnSelFiles.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnSelFiles.Location = New System.Drawing.Point(439, 67)
        Me.BtnSelFiles.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSelFiles.Name = "BtnSelFiles"
        Me.BtnSelFiles.Size = New System.Drawing.Size(23, 21)
        Me.BtnSelFiles.TabIndex = 1
        Me.BtnSelFiles.Text = "..."
        Me.BtnSelFiles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnSelFiles, "Browse to select files")
        Me.BtnSelFiles.UseVisualStyleBackColor = True
        '
        'BtnOpenSource
        '
        Me.BtnOpenSource.Image = CType(resources.GetObject("BtnOpenSource.Image"), System.Drawing.Image)
        Me.BtnOpenSource.Location = New System.Drawing.Point(462, 20)
        Me.BtnOpenSource.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnOpenSource.Name = "BtnOpenSource"
        Me.BtnOpenSource.Size = New System.Drawing.Size(23, 21)
        Me.BtnOpenSource.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.BtnOpenSource, "Open Source Folder")
        Me.BtnOpenSource.UseVisualStyleBackColor = True
        '
        'BtnProcess
        '
        Me.BtnProcess.ForeColor = System.Drawing.Color.Blue
        Me.BtnProcess.Location = New System.Drawing.Point(284, 369)
        Me.BtnProcess.Name = "BtnProcess"
        Me.BtnProcess.Size = New System.Drawing.Size(86, 25)
        Me.BtnProcess.TabIndex = 12
        Me.BtnProcess.Text = "Start Process"
        Me.BtnProcess.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnCancel.Location = New System.Drawing.Point(397, 369)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(86, 25)
        Me.BtnCancel.TabIndex = 13
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(513, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadPreviousFoldersToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'LoadPreviousFoldersToolStripMenuItem
        '
        Me.LoadPreviousFoldersToolStripMenuItem.Image = CType(resources.GetObject("LoadPreviousFoldersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadPreviousFoldersToolStripMenuItem.Name = "LoadPreviousFoldersToolStripMenuItem"
        Me.LoadPreviousFoldersToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.LoadPreviousFoldersToolStripMenuItem.Text = "Load Previous Folders"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegisterToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Image = CType(resources.GetObject("RegisterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.RegisterToolStripMenuItem.Text = "Register"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TBxCurrentFile
        '
        Me.TBxCurrentFile.Location = New System.Drawing.Point(10, 28)
        Me.TBxCurrentFile.Multiline = True
        Me.TBxCurrentFile.Name = "TBxCurrentFile"
        Me.TBxCurrentFile.ReadOnly = True
        Me.TBxCurrentFile.Size = New System.Drawing.Size(321, 59)
        Me.TBxCurrentFile.TabIndex = 0
        Me.TBxCurrentFile.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Current File"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LblElapsed)
        Me.Panel3.Controls.Add(Me.LblProcessFilesCount)
        Me.Panel3.Controls.Add(Me.LblDura)
        Me.Panel3.Controls.Add(Me.LblRemainingName)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.LblTotalFilesCount)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.TBxImageHeight)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.TBxImageWidth)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TbxFileName)
        Me.Panel3.Controls.Add(Me.TbxFileSize)
        Me.Panel3.Controls.Add(Me.TBxCurrentFile)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.MinimumSize = New System.Drawing.Size(2, 260)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(344, 305)
        Me.Panel3.TabIndex = 8
        '
        'LblElapsed
        '
        Me.LblElapsed.AutoSize = True
        Me.LblElapsed.Location = New System.Drawing.Point(71, 226)
        Me.LblElapsed.Name = "LblElapsed"
        Me.LblElapsed.Size = New System.Drawing.Size(10, 13)
        Me.LblElapsed.TabIndex = 8
        Me.LblElapsed.Text = "."
        '
        'LblProcessFilesCount
        '
        Me.LblProcessFilesCount.AutoSize = True
        Me.LblProcessFilesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProcessFilesCount.Location = New System.Drawing.Point(265, 190)
        Me.LblProcessFilesCount.Name = "LblProcessFilesCount"
        Me.LblProcessFilesCount.Size = New System.Drawing.Size(12, 18)
        Me.LblProcessFilesCount.TabIndex = 1
        Me.LblProcessFilesCount.Text = "."
        '
        'LblDura
        '
        Me.LblDura.AutoSize = True
        Me.LblDura.Location = New System.Drawing.Point(265, 226)
        Me.LblDura.Name = "LblDura"
        Me.LblDura.Size = New System.Drawing.Size(10, 13)
        Me.LblDura.TabIndex = 1
        Me.LblDura.Text = "."
        '
        'LblRemainingName
        '
        Me.LblRemainingName.AutoSize = True
        Me.LblRemainingName.Location = New System.Drawing.Point(195, 226)
        Me.LblRemainingName.Name = "LblRemainingName"
        Me.LblRemainingName.Size = New System.Drawing.Size(63, 13)
        Me.LblRemainingName.TabIndex = 1
        Me.LblRemainingName.Text = "Remaining :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(195, 195)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Processed :"
        '
        'LblTotalFilesCount
        '
        Me.LblTotalFilesCount.AutoSize = True
        Me.LblTotalFilesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalFilesCount.Location = New System.Drawing.Point(71, 190)
        Me.LblTotalFilesCount.Name = "LblTotalFilesCount"
        Me.LblTotalFilesCount.Size = New System.Drawing.Size(12, 18)
        Me.LblTotalFilesCount.TabIndex = 1
        Me.LblTotalFilesCount.Text = "."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 226)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Elapsed :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Selected :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(195, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Image Height"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Image Width"
        '
        'TBxImageHeight
        '
        Me.TBxImageHeight.Location = New System.Drawing.Point(198, 156)
        Me.TBxImageHeight.Name = "TBxImageHeight"
        Me.TBxImageHeight.ReadOnly = True
        Me.TBxImageHeight.Size = New System.Drawing.Size(133, 20)
        Me.TBxImageHeight.TabIndex = 0
        Me.TBxImageHeight.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(195, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "File Size (Kb)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "File Name"
        '
        'TBxImageWidth
        '
        Me.TBxImageWidth.Location = New System.Drawing.Point(11, 156)
        Me.TBxImageWidth.Name = "TBxImageWidth"
        Me.TBxImageWidth.ReadOnly = True
        Me.TBxImageWidth.Size = New System.Drawing.Size(144, 20)
        Me.TBxImageWidth.TabIndex = 0
        Me.TBxImageWidth.TabStop = False
        '
        'TbxFileName
        '
        Me.TbxFileName.Location = New System.Drawing.Point(11, 106)
        Me.TbxFileName.Name = "TbxFileName"
        Me.TbxFileName.ReadOnly = True
        Me.TbxFileName.Size = New System.Drawing.Size(144, 20)
        Me.TbxFileName.TabIndex = 0
        Me.TbxFileName.TabStop = False
        '
        'TbxFileSize
        '
        Me.TbxFileSize.Location = New System.Drawing.Point(198, 106)
        Me.TbxFileSize.Name = "TbxFileSize"
        Me.TbxFileSize.ReadOnly = True
        Me.TbxFileSize.Size = New System.Drawing.Size(133, 20)
        Me.TbxFileSize.TabIndex = 0
        Me.TbxFileSize.TabStop = False
        '
        'DGVFiles
        '
        Me.DGVFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFiles.Location = New System.Drawing.Point(3, 171)
        Me.DGVFiles.Name = "DGVFiles"
        Me.DGVFiles.Size = New System.Drawing.Size(71, 13)
        Me.DGVFiles.TabIndex = 9
        Me.DGVFiles.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 19)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Settings"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'BtnPreview
        '
        Me.BtnPreview.Enabled = False
        Me.BtnPreview.Location = New System.Drawing.Point(46, 251)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(86, 25)
        Me.BtnPreview.TabIndex = 4
        Me.BtnPreview.Text = "Preview"
        Me.BtnPreview.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'NUDReplStart
        '
        Me.NUDReplStart.Enabled = False
        Me.NUDReplStart.Location = New System.Drawing.Point(334, 146)
        Me.NUDReplStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDReplStart.Name = "NUDReplStart"
        Me.NUDReplStart.Size = New System.Drawing.Size(91, 20)
        Me.NUDReplStart.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NUDReplStart, "The starting position of the replaced character")
        Me.NUDReplStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NUDReplChar
        '
        Me.NUDReplChar.Enabled = False
        Me.NUDReplChar.Location = New System.Drawing.Point(159, 146)
        Me.NUDReplChar.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDReplChar.Name = "NUDReplChar"
        Me.NUDReplChar.Size = New System.Drawing.Size(91, 20)
        Me.NUDReplChar.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NUDReplChar, "No of Characters to be Replaced")
        Me.NUDReplChar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NUDRenameBetAft
        '
        Me.NUDRenameBetAft.Enabled = False
        Me.NUDRenameBetAft.Location = New System.Drawing.Point(159, 116)
        Me.NUDRenameBetAft.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDRenameBetAft.Name = "NUDRenameBetAft"
        Me.NUDRenameBetAft.Size = New System.Drawing.Size(91, 20)
        Me.NUDRenameBetAft.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NUDRenameBetAft, "Insert the Text after this position")
        Me.NUDRenameBetAft.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPage1)
        Me.TabMain.Controls.Add(Me.TabAdvanced)
        Me.TabMain.Controls.Add(Me.TabPageStatus)
        Me.TabMain.Location = New System.Drawing.Point(3, 3)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(507, 333)
        Me.TabMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabMain.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(499, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Image Input"
        '
        'TabAdvanced
        '
        Me.TabAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.TabAdvanced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabAdvanced.Controls.Add(Me.LblMouseDown)
        Me.TabAdvanced.Controls.Add(Me.LblPBxBotRight)
        Me.TabAdvanced.Controls.Add(Me.LblPBxTopLeft)
        Me.TabAdvanced.Controls.Add(Me.LabelProVersion)
        Me.TabAdvanced.Controls.Add(Me.LblMouseMove)
        Me.TabAdvanced.Controls.Add(Me.Panel5)
        Me.TabAdvanced.Controls.Add(Me.BtnReset)
        Me.TabAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.TabAdvanced.Name = "TabAdvanced"
        Me.TabAdvanced.Size = New System.Drawing.Size(499, 307)
        Me.TabAdvanced.TabIndex = 4
        Me.TabAdvanced.Text = "Advanced"
        '
        'LblMouseDown
        '
        Me.LblMouseDown.AutoSize = True
        Me.LblMouseDown.Location = New System.Drawing.Point(314, 256)
        Me.LblMouseDown.Name = "LblMouseDown"
        Me.LblMouseDown.Size = New System.Drawing.Size(39, 13)
        Me.LblMouseDown.TabIndex = 14
        Me.LblMouseDown.Text = "Label1"
        Me.LblMouseDown.Visible = False
        '
        'LblPBxBotRight
        '
        Me.LblPBxBotRight.AutoSize = True
        Me.LblPBxBotRight.Location = New System.Drawing.Point(359, 256)
        Me.LblPBxBotRight.Name = "LblPBxBotRight"
        Me.LblPBxBotRight.Size = New System.Drawing.Size(39, 13)
        Me.LblPBxBotRight.TabIndex = 14
        Me.LblPBxBotRight.Text = "Label1"
        Me.LblPBxBotRight.Visible = False
        '
        'LblPBxTopLeft
        '
        Me.LblPBxTopLeft.AutoSize = True
        Me.LblPBxTopLeft.Location = New System.Drawing.Point(345, 262)
        Me.LblPBxTopLeft.Name = "LblPBxTopLeft"
        Me.LblPBxTopLeft.Size = New System.Drawing.Size(39, 13)
        Me.LblPBxTopLeft.TabIndex = 14
        Me.LblPBxTopLeft.Text = "Label1"
        Me.LblPBxTopLeft.Visible = False
        '
        'LabelProVersion
        '
        Me.LabelProVersion.AutoSize = True
        Me.LabelProVersion.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelProVersion.Location = New System.Drawing.Point(4, 256)
        Me.LabelProVersion.Name = "LabelProVersion"
        Me.LabelProVersion.Size = New System.Drawing.Size(61, 13)
        Me.LabelProVersion.TabIndex = 14
        Me.LabelProVersion.Text = "Pro Version"
        Me.LabelProVersion.Visible = False
        '
        'LblMouseMove
        '
        Me.LblMouseMove.AutoSize = True
        Me.LblMouseMove.Location = New System.Drawing.Point(300, 262)
        Me.LblMouseMove.Name = "LblMouseMove"
        Me.LblMouseMove.Size = New System.Drawing.Size(39, 13)
        Me.LblMouseMove.TabIndex = 14
        Me.LblMouseMove.Text = "Label1"
        Me.LblMouseMove.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TabControl2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(497, 246)
        Me.Panel5.TabIndex = 1
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageWaterMark)
        Me.TabControl2.Controls.Add(Me.TabPageRename)
        Me.TabControl2.Controls.Add(Me.TabPageCrop)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(497, 246)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 0
        '
        'TabPageWaterMark
        '
        Me.TabPageWaterMark.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageWaterMark.Controls.Add(Me.Panel6)
        Me.TabPageWaterMark.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWaterMark.Name = "TabPageWaterMark"
        Me.TabPageWaterMark.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWaterMark.Size = New System.Drawing.Size(489, 220)
        Me.TabPageWaterMark.TabIndex = 0
        Me.TabPageWaterMark.Text = "Watermark"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TabControl1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(483, 214)
        Me.Panel6.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabPageData)
        Me.TabControl1.Controls.Add(Me.TabPageLoc)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(20, 55)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(483, 214)
        Me.TabControl1.TabIndex = 1
        '
        'TabPageData
        '
        Me.TabPageData.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageData.Controls.Add(Me.PictureBox5)
        Me.TabPageData.Controls.Add(Me.BtnFont2)
        Me.TabPageData.Controls.Add(Me.PBxWMSelImage)
        Me.TabPageData.Controls.Add(Me.CmBxWMExif)
        Me.TabPageData.Controls.Add(Me.BtnFont)
        Me.TabPageData.Controls.Add(Me.RBtnWMExif)
        Me.TabPageData.Controls.Add(Me.LblWMTextSample)
        Me.TabPageData.Controls.Add(Me.LblWMPictureFile)
        Me.TabPageData.Controls.Add(Me.RBtnWMPicture)
        Me.TabPageData.Controls.Add(Me.RBtnNoWM)
        Me.TabPageData.Controls.Add(Me.TBxWMText)
        Me.TabPageData.Controls.Add(Me.RBtnWMText)
        Me.TabPageData.Location = New System.Drawing.Point(59, 4)
        Me.TabPageData.Name = "TabPageData"
        Me.TabPageData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageData.Size = New System.Drawing.Size(420, 206)
        Me.TabPageData.TabIndex = 0
        Me.TabPageData.Text = "Mark"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(389, 9)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabIndex = 19
        Me.PictureBox5.TabStop = False
        '
        'BtnFont2
        '
        Me.BtnFont2.Enabled = False
        Me.BtnFont2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFont2.Location = New System.Drawing.Point(385, 31)
        Me.BtnFont2.Name = "BtnFont2"
        Me.BtnFont2.Size = New System.Drawing.Size(23, 21)
        Me.BtnFont2.TabIndex = 9
        Me.BtnFont2.Text = "A"
        Me.BtnFont2.UseVisualStyleBackColor = True
        '
        'PBxWMSelImage
        '
        Me.PBxWMSelImage.Location = New System.Drawing.Point(334, 142)
        Me.PBxWMSelImage.Name = "PBxWMSelImage"
        Me.PBxWMSelImage.Size = New System.Drawing.Size(74, 62)
        Me.PBxWMSelImage.TabIndex = 7
        Me.PBxWMSelImage.TabStop = False
        '
        'CmBxWMExif
        '
        Me.CmBxWMExif.Enabled = False
        Me.CmBxWMExif.FormattingEnabled = True
        Me.CmBxWMExif.Items.AddRange(New Object() {"Authors", "Camera Make", "Camera Model", "Copyright", "Date Taken", "Date & Time Taken", "Title"})
        Me.CmBxWMExif.Location = New System.Drawing.Point(119, 31)
        Me.CmBxWMExif.Name = "CmBxWMExif"
        Me.CmBxWMExif.Size = New System.Drawing.Size(266, 21)
        Me.CmBxWMExif.TabIndex = 3
        '
        'BtnFont
        '
        Me.BtnFont.Enabled = False
        Me.BtnFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFont.Location = New System.Drawing.Point(385, 60)
        Me.BtnFont.Name = "BtnFont"
        Me.BtnFont.Size = New System.Drawing.Size(23, 21)
        Me.BtnFont.TabIndex = 4
        Me.BtnFont.Text = "A"
        Me.BtnFont.UseVisualStyleBackColor = True
        '
        'RBtnWMExif
        '
        Me.RBtnWMExif.AutoSize = True
        Me.RBtnWMExif.Location = New System.Drawing.Point(6, 32)
        Me.RBtnWMExif.Name = "RBtnWMExif"
        Me.RBtnWMExif.Size = New System.Drawing.Size(104, 17)
        Me.RBtnWMExif.TabIndex = 0
        Me.RBtnWMExif.Text = "Image Properties"
        Me.RBtnWMExif.UseVisualStyleBackColor = True
        '
        'LblWMTextSample
        '
        Me.LblWMTextSample.Location = New System.Drawing.Point(116, 83)
        Me.LblWMTextSample.Name = "LblWMTextSample"
        Me.LblWMTextSample.Size = New System.Drawing.Size(289, 57)
        Me.LblWMTextSample.TabIndex = 6
        Me.LblWMTextSample.Text = "."
        '
        'LblWMPictureFile
        '
        Me.LblWMPictureFile.Enabled = False
        Me.LblWMPictureFile.Location = New System.Drawing.Point(21, 162)
        Me.LblWMPictureFile.Name = "LblWMPictureFile"
        Me.LblWMPictureFile.Size = New System.Drawing.Size(307, 40)
        Me.LblWMPictureFile.TabIndex = 6
        Me.LblWMPictureFile.Text = "."
        '
        'RBtnWMPicture
        '
        Me.RBtnWMPicture.AutoSize = True
        Me.RBtnWMPicture.Location = New System.Drawing.Point(6, 142)
        Me.RBtnWMPicture.Name = "RBtnWMPicture"
        Me.RBtnWMPicture.Size = New System.Drawing.Size(58, 17)
        Me.RBtnWMPicture.TabIndex = 0
        Me.RBtnWMPicture.Text = "Picture"
        Me.RBtnWMPicture.UseVisualStyleBackColor = True
        '
        'RBtnNoWM
        '
        Me.RBtnNoWM.AutoSize = True
        Me.RBtnNoWM.Checked = True
        Me.RBtnNoWM.Location = New System.Drawing.Point(6, 6)
        Me.RBtnNoWM.Name = "RBtnNoWM"
        Me.RBtnNoWM.Size = New System.Drawing.Size(94, 17)
        Me.RBtnNoWM.TabIndex = 0
        Me.RBtnNoWM.TabStop = True
        Me.RBtnNoWM.Text = "No Watermark"
        Me.RBtnNoWM.UseVisualStyleBackColor = True
        '
        'TBxWMText
        '
        Me.TBxWMText.Enabled = False
        Me.TBxWMText.Location = New System.Drawing.Point(119, 61)
        Me.TBxWMText.Name = "TBxWMText"
        Me.TBxWMText.Size = New System.Drawing.Size(266, 20)
        Me.TBxWMText.TabIndex = 2
        '
        'RBtnWMText
        '
        Me.RBtnWMText.AutoSize = True
        Me.RBtnWMText.Location = New System.Drawing.Point(6, 62)
        Me.RBtnWMText.Name = "RBtnWMText"
        Me.RBtnWMText.Size = New System.Drawing.Size(46, 17)
        Me.RBtnWMText.TabIndex = 0
        Me.RBtnWMText.Text = "Text"
        Me.RBtnWMText.UseVisualStyleBackColor = True
        '
        'TabPageLoc
        '
        Me.TabPageLoc.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageLoc.Controls.Add(Me.PBxSamplePreview)
        Me.TabPageLoc.Controls.Add(Me.PanelLoc)
        Me.TabPageLoc.Location = New System.Drawing.Point(59, 4)
        Me.TabPageLoc.Name = "TabPageLoc"
        Me.TabPageLoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLoc.Size = New System.Drawing.Size(420, 206)
        Me.TabPageLoc.TabIndex = 1
        Me.TabPageLoc.Text = "Location"
        '
        'PBxSamplePreview
        '
        Me.PBxSamplePreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBxSamplePreview.Image = CType(resources.GetObject("PBxSamplePreview.Image"), System.Drawing.Image)
        Me.PBxSamplePreview.Location = New System.Drawing.Point(161, 3)
        Me.PBxSamplePreview.Name = "PBxSamplePreview"
        Me.PBxSamplePreview.Size = New System.Drawing.Size(256, 200)
        Me.PBxSamplePreview.TabIndex = 5
        Me.PBxSamplePreview.TabStop = False
        '
        'PanelLoc
        '
        Me.PanelLoc.Controls.Add(Me.ChBxOutline)
        Me.PanelLoc.Controls.Add(Me.NUDWMSizMax)
        Me.PanelLoc.Controls.Add(Me.NUDWMLocY)
        Me.PanelLoc.Controls.Add(Me.NUDWMLocX)
        Me.PanelLoc.Controls.Add(Me.NUDWMTransp)
        Me.PanelLoc.Controls.Add(Me.CmBxWMLocRef)
        Me.PanelLoc.Controls.Add(Me.Label4)
        Me.PanelLoc.Controls.Add(Me.CmBxWMLocUnit)
        Me.PanelLoc.Controls.Add(Me.Label20)
        Me.PanelLoc.Controls.Add(Me.Label16)
        Me.PanelLoc.Controls.Add(Me.Label21)
        Me.PanelLoc.Controls.Add(Me.Label15)
        Me.PanelLoc.Controls.Add(Me.Label17)
        Me.PanelLoc.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLoc.Location = New System.Drawing.Point(3, 3)
        Me.PanelLoc.Name = "PanelLoc"
        Me.PanelLoc.Size = New System.Drawing.Size(158, 200)
        Me.PanelLoc.TabIndex = 4
        '
        'ChBxOutline
        '
        Me.ChBxOutline.AutoSize = True
        Me.ChBxOutline.Location = New System.Drawing.Point(2, 112)
        Me.ChBxOutline.Name = "ChBxOutline"
        Me.ChBxOutline.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChBxOutline.Size = New System.Drawing.Size(83, 17)
        Me.ChBxOutline.TabIndex = 11
        Me.ChBxOutline.Text = "Text Outline"
        Me.ChBxOutline.UseVisualStyleBackColor = True
        '
        'NUDWMSizMax
        '
        Me.NUDWMSizMax.Location = New System.Drawing.Point(71, 135)
        Me.NUDWMSizMax.Name = "NUDWMSizMax"
        Me.NUDWMSizMax.Size = New System.Drawing.Size(81, 20)
        Me.NUDWMSizMax.TabIndex = 5
        '
        'NUDWMLocY
        '
        Me.NUDWMLocY.Location = New System.Drawing.Point(72, 86)
        Me.NUDWMLocY.Name = "NUDWMLocY"
        Me.NUDWMLocY.Size = New System.Drawing.Size(81, 20)
        Me.NUDWMLocY.TabIndex = 5
        '
        'NUDWMLocX
        '
        Me.NUDWMLocX.Location = New System.Drawing.Point(72, 58)
        Me.NUDWMLocX.Name = "NUDWMLocX"
        Me.NUDWMLocX.Size = New System.Drawing.Size(81, 20)
        Me.NUDWMLocX.TabIndex = 5
        '
        'NUDWMTransp
        '
        Me.NUDWMTransp.Location = New System.Drawing.Point(71, 177)
        Me.NUDWMTransp.Name = "NUDWMTransp"
        Me.NUDWMTransp.Size = New System.Drawing.Size(81, 20)
        Me.NUDWMTransp.TabIndex = 5
        Me.NUDWMTransp.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDWMTransp.Visible = False
        '
        'CmBxWMLocRef
        '
        Me.CmBxWMLocRef.FormattingEnabled = True
        Me.CmBxWMLocRef.Items.AddRange(New Object() {"Top Left", "Top Middle", "Top Right", "Bottom Left", "Bottom Middle", "Bottom Right", "Center"})
        Me.CmBxWMLocRef.Location = New System.Drawing.Point(72, 3)
        Me.CmBxWMLocRef.Name = "CmBxWMLocRef"
        Me.CmBxWMLocRef.Size = New System.Drawing.Size(81, 21)
        Me.CmBxWMLocRef.TabIndex = 3
        Me.CmBxWMLocRef.Text = "Top Left"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Y"
        '
        'CmBxWMLocUnit
        '
        Me.CmBxWMLocUnit.FormattingEnabled = True
        Me.CmBxWMLocUnit.Items.AddRange(New Object() {"Percentage", "Pixels"})
        Me.CmBxWMLocUnit.Location = New System.Drawing.Point(72, 30)
        Me.CmBxWMLocUnit.Name = "CmBxWMLocUnit"
        Me.CmBxWMLocUnit.Size = New System.Drawing.Size(81, 21)
        Me.CmBxWMLocUnit.TabIndex = 3
        Me.CmBxWMLocUnit.Text = "Pixels"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(2, 179)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Opacity"
        Me.Label20.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Unit"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(2, 137)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Image Size"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "X"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Reference"
        '
        'TabPageRename
        '
        Me.TabPageRename.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageRename.Controls.Add(Me.GroupBox8)
        Me.TabPageRename.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRename.Name = "TabPageRename"
        Me.TabPageRename.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRename.Size = New System.Drawing.Size(489, 220)
        Me.TabPageRename.TabIndex = 1
        Me.TabPageRename.Text = "Rename"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.PictureBox6)
        Me.GroupBox8.Controls.Add(Me.NUDReplStart)
        Me.GroupBox8.Controls.Add(Me.NUDReplChar)
        Me.GroupBox8.Controls.Add(Me.NUDRenameBetAft)
        Me.GroupBox8.Controls.Add(Me.RBtnRNRepl)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.RBtnRNBetw)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.RBtnRNEnd)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.RBtnRenameNo)
        Me.GroupBox8.Controls.Add(Me.RBtnRNBeg)
        Me.GroupBox8.Controls.Add(Me.TbxRenameTxt)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(483, 214)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Rename"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(448, 13)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 20
        Me.PictureBox6.TabStop = False
        '
        'RBtnRNRepl
        '
        Me.RBtnRNRepl.AutoSize = True
        Me.RBtnRNRepl.Location = New System.Drawing.Point(15, 146)
        Me.RBtnRNRepl.Name = "RBtnRNRepl"
        Me.RBtnRNRepl.Size = New System.Drawing.Size(65, 17)
        Me.RBtnRNRepl.TabIndex = 0
        Me.RBtnRNRepl.Text = "Replace"
        Me.RBtnRNRepl.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(270, 148)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(55, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Start From"
        '
        'RBtnRNBetw
        '
        Me.RBtnRNBetw.AutoSize = True
        Me.RBtnRNBetw.Location = New System.Drawing.Point(15, 116)
        Me.RBtnRNBetw.Name = "RBtnRNBetw"
        Me.RBtnRNBetw.Size = New System.Drawing.Size(67, 17)
        Me.RBtnRNBetw.TabIndex = 0
        Me.RBtnRNBetw.Text = "Between"
        Me.RBtnRNBetw.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(95, 148)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Characters"
        '
        'RBtnRNEnd
        '
        Me.RBtnRNEnd.AutoSize = True
        Me.RBtnRNEnd.Location = New System.Drawing.Point(15, 86)
        Me.RBtnRNEnd.Name = "RBtnRNEnd"
        Me.RBtnRNEnd.Size = New System.Drawing.Size(44, 17)
        Me.RBtnRNEnd.TabIndex = 0
        Me.RBtnRNEnd.Text = "End"
        Me.RBtnRNEnd.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(95, 118)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "after"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(15, 176)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Add Text"
        '
        'RBtnRenameNo
        '
        Me.RBtnRenameNo.AutoSize = True
        Me.RBtnRenameNo.Checked = True
        Me.RBtnRenameNo.Location = New System.Drawing.Point(15, 26)
        Me.RBtnRenameNo.Name = "RBtnRenameNo"
        Me.RBtnRenameNo.Size = New System.Drawing.Size(70, 17)
        Me.RBtnRenameNo.TabIndex = 0
        Me.RBtnRenameNo.TabStop = True
        Me.RBtnRenameNo.Text = "No Effect"
        Me.RBtnRenameNo.UseVisualStyleBackColor = True
        '
        'RBtnRNBeg
        '
        Me.RBtnRNBeg.AutoSize = True
        Me.RBtnRNBeg.Location = New System.Drawing.Point(15, 56)
        Me.RBtnRNBeg.Name = "RBtnRNBeg"
        Me.RBtnRNBeg.Size = New System.Drawing.Size(72, 17)
        Me.RBtnRNBeg.TabIndex = 0
        Me.RBtnRNBeg.Text = "Beginning"
        Me.RBtnRNBeg.UseVisualStyleBackColor = True
        '
        'TbxRenameTxt
        '
        Me.TbxRenameTxt.Enabled = False
        Me.TbxRenameTxt.Location = New System.Drawing.Point(98, 176)
        Me.TbxRenameTxt.Name = "TbxRenameTxt"
        Me.TbxRenameTxt.Size = New System.Drawing.Size(327, 20)
        Me.TbxRenameTxt.TabIndex = 2
        '
        'TabPageCrop
        '
        Me.TabPageCrop.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageCrop.Controls.Add(Me.PBxCropWindow)
        Me.TabPageCrop.Controls.Add(Me.GroupBox5)
        Me.TabPageCrop.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCrop.Name = "TabPageCrop"
        Me.TabPageCrop.Size = New System.Drawing.Size(489, 220)
        Me.TabPageCrop.TabIndex = 4
        Me.TabPageCrop.Text = "Crop"
        '
        'PBxCropWindow
        '
        Me.PBxCropWindow.Image = CType(resources.GetObject("PBxCropWindow.Image"), System.Drawing.Image)
        Me.PBxCropWindow.Location = New System.Drawing.Point(222, 10)
        Me.PBxCropWindow.Name = "PBxCropWindow"
        Me.PBxCropWindow.Size = New System.Drawing.Size(256, 200)
        Me.PBxCropWindow.TabIndex = 6
        Me.PBxCropWindow.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PictureBox7)
        Me.GroupBox5.Controls.Add(Me.ChBxCropImage)
        Me.GroupBox5.Controls.Add(Me.NUDCropHeight)
        Me.GroupBox5.Controls.Add(Me.NUDCropWidth)
        Me.GroupBox5.Controls.Add(Me.NUDCropY)
        Me.GroupBox5.Controls.Add(Me.NUDCropX)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.CmBxCropUnit)
        Me.GroupBox5.Controls.Add(Me.CmBxCropRef)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(211, 220)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Location"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(164, 22)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabIndex = 21
        Me.PictureBox7.TabStop = False
        '
        'ChBxCropImage
        '
        Me.ChBxCropImage.AutoSize = True
        Me.ChBxCropImage.Location = New System.Drawing.Point(89, 22)
        Me.ChBxCropImage.Name = "ChBxCropImage"
        Me.ChBxCropImage.Size = New System.Drawing.Size(15, 14)
        Me.ChBxCropImage.TabIndex = 5
        Me.ChBxCropImage.UseVisualStyleBackColor = True
        '
        'NUDCropHeight
        '
        Me.NUDCropHeight.Enabled = False
        Me.NUDCropHeight.Location = New System.Drawing.Point(89, 179)
        Me.NUDCropHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDCropHeight.Name = "NUDCropHeight"
        Me.NUDCropHeight.Size = New System.Drawing.Size(91, 20)
        Me.NUDCropHeight.TabIndex = 4
        Me.NUDCropHeight.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NUDCropWidth
        '
        Me.NUDCropWidth.Enabled = False
        Me.NUDCropWidth.Location = New System.Drawing.Point(89, 153)
        Me.NUDCropWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDCropWidth.Name = "NUDCropWidth"
        Me.NUDCropWidth.Size = New System.Drawing.Size(91, 20)
        Me.NUDCropWidth.TabIndex = 4
        Me.NUDCropWidth.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NUDCropY
        '
        Me.NUDCropY.Enabled = False
        Me.NUDCropY.Location = New System.Drawing.Point(89, 127)
        Me.NUDCropY.Name = "NUDCropY"
        Me.NUDCropY.Size = New System.Drawing.Size(91, 20)
        Me.NUDCropY.TabIndex = 4
        '
        'NUDCropX
        '
        Me.NUDCropX.Enabled = False
        Me.NUDCropX.Location = New System.Drawing.Point(89, 101)
        Me.NUDCropX.Name = "NUDCropX"
        Me.NUDCropX.Size = New System.Drawing.Size(91, 20)
        Me.NUDCropX.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 77)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Unit"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Crop Image"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 50)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Reference"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 181)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Height"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 155)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Width"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 129)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Y"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "X"
        '
        'CmBxCropUnit
        '
        Me.CmBxCropUnit.Enabled = False
        Me.CmBxCropUnit.FormattingEnabled = True
        Me.CmBxCropUnit.Items.AddRange(New Object() {"Percentage", "Pixels"})
        Me.CmBxCropUnit.Location = New System.Drawing.Point(89, 74)
        Me.CmBxCropUnit.Name = "CmBxCropUnit"
        Me.CmBxCropUnit.Size = New System.Drawing.Size(91, 21)
        Me.CmBxCropUnit.TabIndex = 3
        Me.CmBxCropUnit.Text = "Percentage"
        '
        'CmBxCropRef
        '
        Me.CmBxCropRef.Enabled = False
        Me.CmBxCropRef.FormattingEnabled = True
        Me.CmBxCropRef.Items.AddRange(New Object() {"Bottom Left", "Bottom Right", "Center", "Top Left", "Top Right"})
        Me.CmBxCropRef.Location = New System.Drawing.Point(89, 47)
        Me.CmBxCropRef.Name = "CmBxCropRef"
        Me.CmBxCropRef.Size = New System.Drawing.Size(91, 21)
        Me.CmBxCropRef.TabIndex = 3
        Me.CmBxCropRef.Text = "Top Left"
        '
        'BtnReset
        '
        Me.BtnReset.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnReset.Location = New System.Drawing.Point(390, 250)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(86, 25)
        Me.BtnReset.TabIndex = 13
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'TabPageStatus
        '
        Me.TabPageStatus.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageStatus.Controls.Add(Me.Panel2)
        Me.TabPageStatus.Controls.Add(Me.Panel3)
        Me.TabPageStatus.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStatus.Name = "TabPageStatus"
        Me.TabPageStatus.Size = New System.Drawing.Size(499, 307)
        Me.TabPageStatus.TabIndex = 2
        Me.TabPageStatus.Text = "Status"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DGVFiles)
        Me.Panel2.Controls.Add(Me.BtnPreview)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.LblNewFilename)
        Me.Panel2.Controls.Add(Me.PBxThumbnail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(344, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(153, 305)
        Me.Panel2.TabIndex = 9
        '
        'LblNewFilename
        '
        Me.LblNewFilename.AutoSize = True
        Me.LblNewFilename.Location = New System.Drawing.Point(6, 166)
        Me.LblNewFilename.Name = "LblNewFilename"
        Me.LblNewFilename.Size = New System.Drawing.Size(10, 13)
        Me.LblNewFilename.TabIndex = 1
        Me.LblNewFilename.Text = "."
        Me.LblNewFilename.Visible = False
        '
        'PBxThumbnail
        '
        Me.PBxThumbnail.Dock = System.Windows.Forms.DockStyle.Top
        Me.PBxThumbnail.Location = New System.Drawing.Point(0, 0)
        Me.PBxThumbnail.Name = "PBxThumbnail"
        Me.PBxThumbnail.Size = New System.Drawing.Size(153, 247)
        Me.PBxThumbnail.TabIndex = 0
        Me.PBxThumbnail.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusText1, Me.ToolStripProgressBar2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 401)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(513, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 18
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel1.Text = "Status:"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusText1
        '
        Me.ToolStripStatusText1.Name = "ToolStripStatusText1"
        Me.ToolStripStatusText1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusText1.Text = "ToolStripStatusLabel2"
        '
        'ToolStripProgressBar2
        '
        Me.ToolStripProgressBar2.Name = "ToolStripProgressBar2"
        Me.ToolStripProgressBar2.Size = New System.Drawing.Size(100, 16)
        Me.ToolStripProgressBar2.Visible = False
        '
        'FontDialog1
        '
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabMain)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 24)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(513, 339)
        Me.Panel4.TabIndex = 19
        '
        'FormM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(513, 423)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.BtnProcess)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zipsizer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGVFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDReplStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDReplChar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDRenameBetAft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabAdvanced.ResumeLayout(False)
        Me.TabAdvanced.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageWaterMark.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageData.ResumeLayout(False)
        Me.TabPageData.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBxWMSelImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageLoc.ResumeLayout(False)
        CType(Me.PBxSamplePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLoc.ResumeLayout(False)
        Me.PanelLoc.PerformLayout()
        CType(Me.NUDWMSizMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDWMLocY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDWMLocX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDWMTransp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageRename.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCrop.ResumeLayout(False)
        CType(Me.PBxCropWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCropHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCropWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCropY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCropX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PBxThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
