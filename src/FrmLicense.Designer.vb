<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicense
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicense))
    Me.Label2 = New System.Windows.Forms.Label
    Me.TBxLic1 = New System.Windows.Forms.TextBox
    Me.TBxLic2 = New System.Windows.Forms.TextBox
    Me.TBxLic3 = New System.Windows.Forms.TextBox
    Me.TBxLic4 = New System.Windows.Forms.TextBox
    Me.BtnSubmit = New System.Windows.Forms.Button
    Me.BtnPurchase = New System.Windows.Forms.Button
    Me.BtnContinueFree = New System.Windows.Forms.Button
    Me.PictureBox4 = New System.Windows.Forms.PictureBox
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(12, 13)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(93, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Enter License Key"
    '
    'TBxLic1
    '
    Me.TBxLic1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TBxLic1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TBxLic1.Location = New System.Drawing.Point(15, 40)
    Me.TBxLic1.MaxLength = 23
    Me.TBxLic1.Name = "TBxLic1"
    Me.TBxLic1.Size = New System.Drawing.Size(63, 26)
    Me.TBxLic1.TabIndex = 1
    Me.TBxLic1.WordWrap = False
    '
    'TBxLic2
    '
    Me.TBxLic2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TBxLic2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TBxLic2.Location = New System.Drawing.Point(84, 40)
    Me.TBxLic2.MaxLength = 10
    Me.TBxLic2.Name = "TBxLic2"
    Me.TBxLic2.Size = New System.Drawing.Size(63, 26)
    Me.TBxLic2.TabIndex = 2
    '
    'TBxLic3
    '
    Me.TBxLic3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TBxLic3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TBxLic3.Location = New System.Drawing.Point(153, 40)
    Me.TBxLic3.MaxLength = 10
    Me.TBxLic3.Name = "TBxLic3"
    Me.TBxLic3.Size = New System.Drawing.Size(63, 26)
    Me.TBxLic3.TabIndex = 3
    '
    'TBxLic4
    '
    Me.TBxLic4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TBxLic4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TBxLic4.Location = New System.Drawing.Point(222, 40)
    Me.TBxLic4.MaxLength = 10
    Me.TBxLic4.Name = "TBxLic4"
    Me.TBxLic4.Size = New System.Drawing.Size(63, 26)
    Me.TBxLic4.TabIndex = 4
    '
    'BtnSubmit
    '
    Me.BtnSubmit.Location = New System.Drawing.Point(112, 79)
    Me.BtnSubmit.Name = "BtnSubmit"
    Me.BtnSubmit.Size = New System.Drawing.Size(75, 23)
    Me.BtnSubmit.TabIndex = 5
    Me.BtnSubmit.Text = "Submit"
    Me.BtnSubmit.UseVisualStyleBackColor = True
    '
    'BtnPurchase
    '
    Me.BtnPurchase.Location = New System.Drawing.Point(15, 79)
    Me.BtnPurchase.Name = "BtnPurchase"
    Me.BtnPurchase.Size = New System.Drawing.Size(75, 23)
    Me.BtnPurchase.TabIndex = 5
    Me.BtnPurchase.Text = "Purchase"
    Me.BtnPurchase.UseVisualStyleBackColor = True
    '
    'BtnContinueFree
    '
    Me.BtnContinueFree.Location = New System.Drawing.Point(210, 79)
    Me.BtnContinueFree.Name = "BtnContinueFree"
    Me.BtnContinueFree.Size = New System.Drawing.Size(75, 23)
    Me.BtnContinueFree.TabIndex = 5
    Me.BtnContinueFree.Text = "Remind Me"
    Me.BtnContinueFree.UseVisualStyleBackColor = True
    '
    'PictureBox4
    '
    Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
    Me.PictureBox4.Location = New System.Drawing.Point(269, 10)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox4.TabIndex = 21
    Me.PictureBox4.TabStop = False
    '
    'FrmLicense
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(299, 113)
    Me.Controls.Add(Me.PictureBox4)
    Me.Controls.Add(Me.BtnContinueFree)
    Me.Controls.Add(Me.BtnPurchase)
    Me.Controls.Add(Me.BtnSubmit)
    Me.Controls.Add(Me.TBxLic4)
    Me.Controls.Add(Me.TBxLic3)
    Me.Controls.Add(Me.TBxLic2)
    Me.Controls.Add(Me.TBxLic1)
    Me.Controls.Add(Me.Label2)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmLicense"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Register"
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TBxLic1 As System.Windows.Forms.TextBox
  Friend WithEvents TBxLic2 As System.Windows.Forms.TextBox
  Friend WithEvents TBxLic3 As System.Windows.Forms.TextBox
  Friend WithEvents TBxLic4 As System.Windows.Forms.TextBox
  Friend WithEvents BtnSubmit As System.Windows.Forms.Button
  Friend WithEvents BtnPurchase As System.Windows.Forms.Button
  Friend WithEvents BtnContinueFree As System.Windows.Forms.Button
  Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
End Class
