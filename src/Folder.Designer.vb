<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Folder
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Folder))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBrowseFolder = New System.Windows.Forms.Button()
        Me.txtPassEncryptDecrypt2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtPassEncryptDecrypt = New System.Windows.Forms.MaskedTextBox()
        Me.PanelEnDeCrypt = New System.Windows.Forms.Panel()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblNameFileDestinationToEnCrypt = New System.Windows.Forms.Label()
        Me.lblNumberOfFiles = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNameFileToEnCrypt = New System.Windows.Forms.Label()
        Me.BWDecrypt = New System.ComponentModel.BackgroundWorker()
        Me.BWEnCrypt = New System.ComponentModel.BackgroundWorker()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.pbStatus = New System.Windows.Forms.ProgressBar()
        Me.lblInfoPassword = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnUnlockFolder = New System.Windows.Forms.Button()
        Me.btnLockFolder = New System.Windows.Forms.Button()
        Me.lblMessagesInfo = New System.Windows.Forms.Label()
        Me.PanelEnDeCrypt.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBrowseFolder
        '
        Me.btnBrowseFolder.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnBrowseFolder.FlatAppearance.BorderSize = 0
        Me.btnBrowseFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBrowseFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnBrowseFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseFolder.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseFolder.ForeColor = System.Drawing.Color.White
        Me.btnBrowseFolder.Location = New System.Drawing.Point(427, 125)
        Me.btnBrowseFolder.Name = "btnBrowseFolder"
        Me.btnBrowseFolder.Size = New System.Drawing.Size(32, 27)
        Me.btnBrowseFolder.TabIndex = 42
        Me.btnBrowseFolder.Text = "..."
        Me.ToolTip.SetToolTip(Me.btnBrowseFolder, "Browse folder")
        Me.btnBrowseFolder.UseVisualStyleBackColor = False
        '
        'txtPassEncryptDecrypt2
        '
        Me.txtPassEncryptDecrypt2.Location = New System.Drawing.Point(3, 4)
        Me.txtPassEncryptDecrypt2.Name = "txtPassEncryptDecrypt2"
        Me.txtPassEncryptDecrypt2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassEncryptDecrypt2.Size = New System.Drawing.Size(125, 20)
        Me.txtPassEncryptDecrypt2.TabIndex = 36
        Me.txtPassEncryptDecrypt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPassEncryptDecrypt2.Visible = False
        '
        'txtPassEncryptDecrypt
        '
        Me.txtPassEncryptDecrypt.Location = New System.Drawing.Point(-1, 5)
        Me.txtPassEncryptDecrypt.Name = "txtPassEncryptDecrypt"
        Me.txtPassEncryptDecrypt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassEncryptDecrypt.Size = New System.Drawing.Size(125, 20)
        Me.txtPassEncryptDecrypt.TabIndex = 35
        Me.txtPassEncryptDecrypt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPassEncryptDecrypt.Visible = False
        '
        'PanelEnDeCrypt
        '
        Me.PanelEnDeCrypt.Controls.Add(Me.txtPassEncryptDecrypt2)
        Me.PanelEnDeCrypt.Controls.Add(Me.btnDecrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.btnEncrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.txtPassEncryptDecrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.btnCancel)
        Me.PanelEnDeCrypt.Controls.Add(Me.lblNameFileDestinationToEnCrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.lblNumberOfFiles)
        Me.PanelEnDeCrypt.Controls.Add(Me.Label3)
        Me.PanelEnDeCrypt.Controls.Add(Me.Label1)
        Me.PanelEnDeCrypt.Controls.Add(Me.lblNameFileToEnCrypt)
        Me.PanelEnDeCrypt.Location = New System.Drawing.Point(0, 414)
        Me.PanelEnDeCrypt.Name = "PanelEnDeCrypt"
        Me.PanelEnDeCrypt.Size = New System.Drawing.Size(124, 24)
        Me.PanelEnDeCrypt.TabIndex = 47
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecrypt.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnDecrypt.Location = New System.Drawing.Point(9, -3)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(115, 24)
        Me.btnDecrypt.TabIndex = 20
        Me.btnDecrypt.Text = "Decrypt"
        Me.btnDecrypt.Visible = False
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncrypt.ForeColor = System.Drawing.Color.Crimson
        Me.btnEncrypt.Location = New System.Drawing.Point(0, -3)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(115, 24)
        Me.btnEncrypt.TabIndex = 11
        Me.btnEncrypt.Text = "Encrypt"
        Me.btnEncrypt.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(26, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(48, 28)
        Me.btnCancel.TabIndex = 40
        Me.btnCancel.Text = "Cancel (encrypt - decrypt)"
        Me.btnCancel.Visible = False
        '
        'lblNameFileDestinationToEnCrypt
        '
        Me.lblNameFileDestinationToEnCrypt.BackColor = System.Drawing.Color.DarkOrange
        Me.lblNameFileDestinationToEnCrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblNameFileDestinationToEnCrypt.Location = New System.Drawing.Point(-38, 7)
        Me.lblNameFileDestinationToEnCrypt.Name = "lblNameFileDestinationToEnCrypt"
        Me.lblNameFileDestinationToEnCrypt.Size = New System.Drawing.Size(120, 10)
        Me.lblNameFileDestinationToEnCrypt.TabIndex = 39
        Me.lblNameFileDestinationToEnCrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNameFileDestinationToEnCrypt.Visible = False
        '
        'lblNumberOfFiles
        '
        Me.lblNumberOfFiles.BackColor = System.Drawing.Color.DarkOrange
        Me.lblNumberOfFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblNumberOfFiles.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblNumberOfFiles.Location = New System.Drawing.Point(23, 0)
        Me.lblNumberOfFiles.Name = "lblNumberOfFiles"
        Me.lblNumberOfFiles.Size = New System.Drawing.Size(45, 17)
        Me.lblNumberOfFiles.TabIndex = 46
        Me.lblNumberOfFiles.Text = " "
        Me.lblNumberOfFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumberOfFiles.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkOrange
        Me.Label3.Location = New System.Drawing.Point(-4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 17)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "File output (encrypt - decrypt):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOrange
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 10)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "File to encrypt - decrypt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'lblNameFileToEnCrypt
        '
        Me.lblNameFileToEnCrypt.BackColor = System.Drawing.Color.DarkOrange
        Me.lblNameFileToEnCrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblNameFileToEnCrypt.Location = New System.Drawing.Point(23, 6)
        Me.lblNameFileToEnCrypt.Name = "lblNameFileToEnCrypt"
        Me.lblNameFileToEnCrypt.Size = New System.Drawing.Size(60, 12)
        Me.lblNameFileToEnCrypt.TabIndex = 36
        Me.lblNameFileToEnCrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNameFileToEnCrypt.Visible = False
        '
        'BWDecrypt
        '
        Me.BWDecrypt.WorkerSupportsCancellation = True
        '
        'BWEnCrypt
        '
        Me.BWEnCrypt.WorkerSupportsCancellation = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(13, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 26)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Select Folder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(13, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 25)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Messages Info:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderPath.Location = New System.Drawing.Point(148, 125)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(254, 27)
        Me.txtFolderPath.TabIndex = 41
        '
        'pbStatus
        '
        Me.pbStatus.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbStatus.Location = New System.Drawing.Point(0, 377)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(489, 10)
        Me.pbStatus.TabIndex = 37
        '
        'lblInfoPassword
        '
        Me.lblInfoPassword.BackColor = System.Drawing.Color.DarkOrange
        Me.lblInfoPassword.Location = New System.Drawing.Point(3, 418)
        Me.lblInfoPassword.Name = "lblInfoPassword"
        Me.lblInfoPassword.Size = New System.Drawing.Size(101, 21)
        Me.lblInfoPassword.TabIndex = 27
        Me.lblInfoPassword.Text = "Encrypt - Descrypt Key"
        Me.lblInfoPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoPassword.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(143, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 26)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Folder Lock || Unlock"
        '
        'btnUnlockFolder
        '
        Me.btnUnlockFolder.BackColor = System.Drawing.Color.White
        Me.btnUnlockFolder.BackgroundImage = My.Resources.Resources.folderunlock
        Me.btnUnlockFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUnlockFolder.FlatAppearance.BorderSize = 0
        Me.btnUnlockFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUnlockFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUnlockFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnlockFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockFolder.ForeColor = System.Drawing.Color.White
        Me.btnUnlockFolder.Location = New System.Drawing.Point(278, 173)
        Me.btnUnlockFolder.Name = "btnUnlockFolder"
        Me.btnUnlockFolder.Size = New System.Drawing.Size(68, 42)
        Me.btnUnlockFolder.TabIndex = 25
        Me.btnUnlockFolder.UseVisualStyleBackColor = False
        '
        'btnLockFolder
        '
        Me.btnLockFolder.BackColor = System.Drawing.Color.White
        Me.btnLockFolder.BackgroundImage = My.Resources.Resources.folderlock1
        Me.btnLockFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLockFolder.FlatAppearance.BorderSize = 0
        Me.btnLockFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLockFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLockFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLockFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLockFolder.ForeColor = System.Drawing.Color.White
        Me.btnLockFolder.Location = New System.Drawing.Point(170, 173)
        Me.btnLockFolder.Name = "btnLockFolder"
        Me.btnLockFolder.Size = New System.Drawing.Size(68, 42)
        Me.btnLockFolder.TabIndex = 24
        Me.btnLockFolder.UseVisualStyleBackColor = False
        '
        'lblMessagesInfo
        '
        Me.lblMessagesInfo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblMessagesInfo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessagesInfo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMessagesInfo.Location = New System.Drawing.Point(144, 241)
        Me.lblMessagesInfo.Name = "lblMessagesInfo"
        Me.lblMessagesInfo.Size = New System.Drawing.Size(329, 25)
        Me.lblMessagesInfo.TabIndex = 33
        Me.lblMessagesInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Folder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(489, 387)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnUnlockFolder)
        Me.Controls.Add(Me.btnLockFolder)
        Me.Controls.Add(Me.PanelEnDeCrypt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBrowseFolder)
        Me.Controls.Add(Me.lblInfoPassword)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.lblMessagesInfo)
        Me.Controls.Add(Me.pbStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Folder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folder Lock & Unlock"
        Me.PanelEnDeCrypt.ResumeLayout(False)
        Me.PanelEnDeCrypt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents txtPassEncryptDecrypt2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPassEncryptDecrypt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PanelEnDeCrypt As System.Windows.Forms.Panel
    Friend WithEvents btnLockFolder As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents btnUnlockFolder As System.Windows.Forms.Button
    Friend WithEvents BWDecrypt As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWEnCrypt As System.ComponentModel.BackgroundWorker
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNameFileDestinationToEnCrypt As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfFiles As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents pbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents lblNameFileToEnCrypt As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoPassword As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMessagesInfo As System.Windows.Forms.Label

End Class
