<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEncryptDecrypt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEncryptDecrypt))
        Me.CheckedListBoxListFiles = New System.Windows.Forms.CheckedListBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LblCountFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripFolder = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonEncrypt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDecrypt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckedListBoxListFiles
        '
        Me.CheckedListBoxListFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckedListBoxListFiles.FormattingEnabled = True
        Me.CheckedListBoxListFiles.Location = New System.Drawing.Point(0, 43)
        Me.CheckedListBoxListFiles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckedListBoxListFiles.Name = "CheckedListBoxListFiles"
        Me.CheckedListBoxListFiles.Size = New System.Drawing.Size(264, 379)
        Me.CheckedListBoxListFiles.TabIndex = 7
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblCountFile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 435)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(484, 26)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LblCountFile
        '
        Me.LblCountFile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCountFile.ForeColor = System.Drawing.Color.Red
        Me.LblCountFile.Name = "LblCountFile"
        Me.LblCountFile.Size = New System.Drawing.Size(24, 21)
        Me.LblCountFile.Text = "00"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripFolder, Me.ToolStripButton1, Me.ToolStripDecrypt, Me.ToolStripButtonEncrypt})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(484, 39)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripFolder
        '
        Me.ToolStripFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripFolder.Image = CType(resources.GetObject("ToolStripFolder.Image"), System.Drawing.Image)
        Me.ToolStripFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripFolder.Name = "ToolStripFolder"
        Me.ToolStripFolder.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripFolder.Text = "Open Folder"
        '
        'ToolStripButtonEncrypt
        '
        Me.ToolStripButtonEncrypt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEncrypt.Image = CType(resources.GetObject("ToolStripButtonEncrypt.Image"), System.Drawing.Image)
        Me.ToolStripButtonEncrypt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEncrypt.Margin = New System.Windows.Forms.Padding(25, 1, 0, 2)
        Me.ToolStripButtonEncrypt.Name = "ToolStripButtonEncrypt"
        Me.ToolStripButtonEncrypt.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonEncrypt.Text = "Encrypt"
        '
        'ToolStripDecrypt
        '
        Me.ToolStripDecrypt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDecrypt.Image = CType(resources.GetObject("ToolStripDecrypt.Image"), System.Drawing.Image)
        Me.ToolStripDecrypt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDecrypt.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripDecrypt.Name = "ToolStripDecrypt"
        Me.ToolStripDecrypt.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripDecrypt.Text = "Decrypt"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(266, 43)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(218, 379)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'FrmEncryptDecrypt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(484, 461)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckedListBoxListFiles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEncryptDecrypt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تشفير الملفات والوثائق"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckedListBoxListFiles As System.Windows.Forms.CheckedListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonEncrypt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDecrypt As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblCountFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripFolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
