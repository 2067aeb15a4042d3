<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFuture
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.ChBxAddExifComments = New System.Windows.Forms.CheckBox
        Me.ChBxAddExifSubject = New System.Windows.Forms.CheckBox
        Me.ChBxAddExifTitle = New System.Windows.Forms.CheckBox
        Me.ChBxAddExifCopyR = New System.Windows.Forms.CheckBox
        Me.ChBxAddExifAuth = New System.Windows.Forms.CheckBox
        Me.ChBxAddExifDate = New System.Windows.Forms.CheckBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ChBxRemExifComments = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifSubject = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifTitle = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifCopyR = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifCamera = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifAuth = New System.Windows.Forms.CheckBox
        Me.ChBxRemExifDate = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(601, 379)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(593, 353)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(593, 353)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifComments)
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifSubject)
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifTitle)
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifCopyR)
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifAuth)
        Me.GroupBox9.Controls.Add(Me.ChBxAddExifDate)
        Me.GroupBox9.Controls.Add(Me.TextBox15)
        Me.GroupBox9.Controls.Add(Me.TextBox14)
        Me.GroupBox9.Controls.Add(Me.TextBox12)
        Me.GroupBox9.Controls.Add(Me.TextBox11)
        Me.GroupBox9.Controls.Add(Me.TextBox6)
        Me.GroupBox9.Controls.Add(Me.TextBox3)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(477, 225)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Add EXIF Data"
        '
        'ChBxAddExifComments
        '
        Me.ChBxAddExifComments.AutoSize = True
        Me.ChBxAddExifComments.Location = New System.Drawing.Point(6, 151)
        Me.ChBxAddExifComments.Name = "ChBxAddExifComments"
        Me.ChBxAddExifComments.Size = New System.Drawing.Size(75, 17)
        Me.ChBxAddExifComments.TabIndex = 0
        Me.ChBxAddExifComments.Text = "Comments"
        Me.ChBxAddExifComments.UseVisualStyleBackColor = True
        '
        'ChBxAddExifSubject
        '
        Me.ChBxAddExifSubject.AutoSize = True
        Me.ChBxAddExifSubject.Location = New System.Drawing.Point(6, 125)
        Me.ChBxAddExifSubject.Name = "ChBxAddExifSubject"
        Me.ChBxAddExifSubject.Size = New System.Drawing.Size(62, 17)
        Me.ChBxAddExifSubject.TabIndex = 0
        Me.ChBxAddExifSubject.Text = "Subject"
        Me.ChBxAddExifSubject.UseVisualStyleBackColor = True
        '
        'ChBxAddExifTitle
        '
        Me.ChBxAddExifTitle.AutoSize = True
        Me.ChBxAddExifTitle.Location = New System.Drawing.Point(6, 99)
        Me.ChBxAddExifTitle.Name = "ChBxAddExifTitle"
        Me.ChBxAddExifTitle.Size = New System.Drawing.Size(46, 17)
        Me.ChBxAddExifTitle.TabIndex = 0
        Me.ChBxAddExifTitle.Text = "Title"
        Me.ChBxAddExifTitle.UseVisualStyleBackColor = True
        '
        'ChBxAddExifCopyR
        '
        Me.ChBxAddExifCopyR.AutoSize = True
        Me.ChBxAddExifCopyR.Location = New System.Drawing.Point(6, 73)
        Me.ChBxAddExifCopyR.Name = "ChBxAddExifCopyR"
        Me.ChBxAddExifCopyR.Size = New System.Drawing.Size(70, 17)
        Me.ChBxAddExifCopyR.TabIndex = 0
        Me.ChBxAddExifCopyR.Text = "Copyright"
        Me.ChBxAddExifCopyR.UseVisualStyleBackColor = True
        '
        'ChBxAddExifAuth
        '
        Me.ChBxAddExifAuth.AutoSize = True
        Me.ChBxAddExifAuth.Location = New System.Drawing.Point(6, 47)
        Me.ChBxAddExifAuth.Name = "ChBxAddExifAuth"
        Me.ChBxAddExifAuth.Size = New System.Drawing.Size(62, 17)
        Me.ChBxAddExifAuth.TabIndex = 0
        Me.ChBxAddExifAuth.Text = "Authors"
        Me.ChBxAddExifAuth.UseVisualStyleBackColor = True
        '
        'ChBxAddExifDate
        '
        Me.ChBxAddExifDate.AutoSize = True
        Me.ChBxAddExifDate.Location = New System.Drawing.Point(6, 21)
        Me.ChBxAddExifDate.Name = "ChBxAddExifDate"
        Me.ChBxAddExifDate.Size = New System.Drawing.Size(83, 17)
        Me.ChBxAddExifDate.TabIndex = 0
        Me.ChBxAddExifDate.Text = "Date Taken"
        Me.ChBxAddExifDate.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(94, 149)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(331, 20)
        Me.TextBox15.TabIndex = 2
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(94, 123)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(331, 20)
        Me.TextBox14.TabIndex = 2
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(94, 97)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(331, 20)
        Me.TextBox12.TabIndex = 2
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(94, 71)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(331, 20)
        Me.TextBox11.TabIndex = 2
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(94, 45)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(331, 20)
        Me.TextBox6.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(94, 19)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(331, 20)
        Me.TextBox3.TabIndex = 2
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifComments)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifSubject)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifTitle)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifCopyR)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifCamera)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifAuth)
        Me.GroupBox10.Controls.Add(Me.ChBxRemExifDate)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(477, 225)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Remove EXIF Data"
        '
        'ChBxRemExifComments
        '
        Me.ChBxRemExifComments.AutoSize = True
        Me.ChBxRemExifComments.Location = New System.Drawing.Point(226, 86)
        Me.ChBxRemExifComments.Name = "ChBxRemExifComments"
        Me.ChBxRemExifComments.Size = New System.Drawing.Size(75, 17)
        Me.ChBxRemExifComments.TabIndex = 0
        Me.ChBxRemExifComments.Text = "Comments"
        Me.ChBxRemExifComments.UseVisualStyleBackColor = True
        '
        'ChBxRemExifSubject
        '
        Me.ChBxRemExifSubject.AutoSize = True
        Me.ChBxRemExifSubject.Location = New System.Drawing.Point(226, 52)
        Me.ChBxRemExifSubject.Name = "ChBxRemExifSubject"
        Me.ChBxRemExifSubject.Size = New System.Drawing.Size(62, 17)
        Me.ChBxRemExifSubject.TabIndex = 0
        Me.ChBxRemExifSubject.Text = "Subject"
        Me.ChBxRemExifSubject.UseVisualStyleBackColor = True
        '
        'ChBxRemExifTitle
        '
        Me.ChBxRemExifTitle.AutoSize = True
        Me.ChBxRemExifTitle.Location = New System.Drawing.Point(226, 19)
        Me.ChBxRemExifTitle.Name = "ChBxRemExifTitle"
        Me.ChBxRemExifTitle.Size = New System.Drawing.Size(46, 17)
        Me.ChBxRemExifTitle.TabIndex = 0
        Me.ChBxRemExifTitle.Text = "Title"
        Me.ChBxRemExifTitle.UseVisualStyleBackColor = True
        '
        'ChBxRemExifCopyR
        '
        Me.ChBxRemExifCopyR.AutoSize = True
        Me.ChBxRemExifCopyR.Location = New System.Drawing.Point(11, 120)
        Me.ChBxRemExifCopyR.Name = "ChBxRemExifCopyR"
        Me.ChBxRemExifCopyR.Size = New System.Drawing.Size(70, 17)
        Me.ChBxRemExifCopyR.TabIndex = 0
        Me.ChBxRemExifCopyR.Text = "Copyright"
        Me.ChBxRemExifCopyR.UseVisualStyleBackColor = True
        '
        'ChBxRemExifCamera
        '
        Me.ChBxRemExifCamera.AutoSize = True
        Me.ChBxRemExifCamera.Location = New System.Drawing.Point(11, 86)
        Me.ChBxRemExifCamera.Name = "ChBxRemExifCamera"
        Me.ChBxRemExifCamera.Size = New System.Drawing.Size(83, 17)
        Me.ChBxRemExifCamera.TabIndex = 0
        Me.ChBxRemExifCamera.Text = "Camera Info"
        Me.ChBxRemExifCamera.UseVisualStyleBackColor = True
        '
        'ChBxRemExifAuth
        '
        Me.ChBxRemExifAuth.AutoSize = True
        Me.ChBxRemExifAuth.Location = New System.Drawing.Point(11, 52)
        Me.ChBxRemExifAuth.Name = "ChBxRemExifAuth"
        Me.ChBxRemExifAuth.Size = New System.Drawing.Size(62, 17)
        Me.ChBxRemExifAuth.TabIndex = 0
        Me.ChBxRemExifAuth.Text = "Authors"
        Me.ChBxRemExifAuth.UseVisualStyleBackColor = True
        '
        'ChBxRemExifDate
        '
        Me.ChBxRemExifDate.AutoSize = True
        Me.ChBxRemExifDate.Location = New System.Drawing.Point(11, 19)
        Me.ChBxRemExifDate.Name = "ChBxRemExifDate"
        Me.ChBxRemExifDate.Size = New System.Drawing.Size(83, 17)
        Me.ChBxRemExifDate.TabIndex = 0
        Me.ChBxRemExifDate.Text = "Date Taken"
        Me.ChBxRemExifDate.UseVisualStyleBackColor = True
        '
        'FrmFuture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 379)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmFuture"
        Me.Text = "FrmFuture"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ChBxAddExifComments As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxAddExifSubject As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxAddExifTitle As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxAddExifCopyR As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxAddExifAuth As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxAddExifDate As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ChBxRemExifComments As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifSubject As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifTitle As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifCopyR As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifCamera As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifAuth As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxRemExifDate As System.Windows.Forms.CheckBox
End Class
