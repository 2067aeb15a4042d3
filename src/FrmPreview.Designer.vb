<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreview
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblSaveTo = New System.Windows.Forms.Label()
        Me.PBxPreview = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PBxPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.StatusStrip1)
        Me.Panel4.Controls.Add(Me.LblSaveTo)
        Me.Panel4.Controls.Add(Me.PBxPreview)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(488, 376)
        Me.Panel4.TabIndex = 10
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabelFilePath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 352)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(486, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel1.Text = "File:"
        '
        'ToolStripStatusLabelFilePath
        '
        Me.ToolStripStatusLabelFilePath.Name = "ToolStripStatusLabelFilePath"
        Me.ToolStripStatusLabelFilePath.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabelFilePath.Text = "."
        '
        'LblSaveTo
        '
        Me.LblSaveTo.AutoSize = True
        Me.LblSaveTo.Location = New System.Drawing.Point(3, 8)
        Me.LblSaveTo.Name = "LblSaveTo"
        Me.LblSaveTo.Size = New System.Drawing.Size(10, 13)
        Me.LblSaveTo.TabIndex = 1
        Me.LblSaveTo.Text = "."
        Me.LblSaveTo.Visible = False
        '
        'PBxPreview
        '
        Me.PBxPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBxPreview.Location = New System.Drawing.Point(-1, 0)
        Me.PBxPreview.Name = "PBxPreview"
        Me.PBxPreview.Size = New System.Drawing.Size(487, 349)
        Me.PBxPreview.TabIndex = 5
        Me.PBxPreview.TabStop = False
        '
        'FrmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 376)
        Me.Controls.Add(Me.Panel4)
        Me.MinimizeBox = False
        Me.Name = "FrmPreview"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PBxPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PBxPreview As System.Windows.Forms.PictureBox
    Friend WithEvents LblSaveTo As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabelFilePath As System.Windows.Forms.ToolStripStatusLabel
End Class
