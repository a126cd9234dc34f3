<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblNameFileToEnCrypt = New System.Windows.Forms.Label()
        Me.pbStatus = New System.Windows.Forms.ProgressBar()
        Me.lblMessagesInfo = New System.Windows.Forms.Label()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.lblNameFileDestinationToEnCrypt = New System.Windows.Forms.Label()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.lblInfoPassword = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnBrowseFolder = New System.Windows.Forms.Button()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.BWEnCrypt = New System.ComponentModel.BackgroundWorker()
        Me.BWDecrypt = New System.ComponentModel.BackgroundWorker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNumberOfFiles = New System.Windows.Forms.Label()
        Me.PanelEnDeCrypt = New System.Windows.Forms.Panel()
        Me.txtPassEncryptDecrypt2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtPassEncryptDecrypt = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelEnDeCrypt.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNameFileToEnCrypt
        '
        Me.lblNameFileToEnCrypt.BackColor = System.Drawing.Color.White
        Me.lblNameFileToEnCrypt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNameFileToEnCrypt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameFileToEnCrypt.ForeColor = System.Drawing.Color.Black
        Me.lblNameFileToEnCrypt.Location = New System.Drawing.Point(192, 178)
        Me.lblNameFileToEnCrypt.Name = "lblNameFileToEnCrypt"
        Me.lblNameFileToEnCrypt.Size = New System.Drawing.Size(289, 17)
        Me.lblNameFileToEnCrypt.TabIndex = 8
        Me.lblNameFileToEnCrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbStatus
        '
        Me.pbStatus.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbStatus.Location = New System.Drawing.Point(0, 434)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(489, 16)
        Me.pbStatus.TabIndex = 9
        '
        'lblMessagesInfo
        '
        Me.lblMessagesInfo.BackColor = System.Drawing.Color.White
        Me.lblMessagesInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessagesInfo.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessagesInfo.ForeColor = System.Drawing.Color.Black
        Me.lblMessagesInfo.Location = New System.Drawing.Point(176, 139)
        Me.lblMessagesInfo.Name = "lblMessagesInfo"
        Me.lblMessagesInfo.Size = New System.Drawing.Size(146, 16)
        Me.lblMessagesInfo.TabIndex = 10
        Me.lblMessagesInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEncrypt
        '
        Me.btnEncrypt.BackColor = System.Drawing.Color.Transparent
        Me.btnEncrypt.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEncrypt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnEncrypt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnEncrypt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEncrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncrypt.ForeColor = System.Drawing.Color.Crimson
        Me.btnEncrypt.Location = New System.Drawing.Point(282, 3)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(115, 24)
        Me.btnEncrypt.TabIndex = 11
        Me.btnEncrypt.Text = "Encrypt"
        Me.btnEncrypt.UseVisualStyleBackColor = False
        '
        'btnDecrypt
        '
        Me.btnDecrypt.BackColor = System.Drawing.Color.Transparent
        Me.btnDecrypt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDecrypt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDecrypt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDecrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecrypt.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnDecrypt.Location = New System.Drawing.Point(282, 39)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(115, 24)
        Me.btnDecrypt.TabIndex = 20
        Me.btnDecrypt.Text = "Decrypt"
        Me.btnDecrypt.UseVisualStyleBackColor = False
        '
        'lblNameFileDestinationToEnCrypt
        '
        Me.lblNameFileDestinationToEnCrypt.BackColor = System.Drawing.Color.White
        Me.lblNameFileDestinationToEnCrypt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNameFileDestinationToEnCrypt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameFileDestinationToEnCrypt.ForeColor = System.Drawing.Color.Black
        Me.lblNameFileDestinationToEnCrypt.Location = New System.Drawing.Point(192, 215)
        Me.lblNameFileDestinationToEnCrypt.Name = "lblNameFileDestinationToEnCrypt"
        Me.lblNameFileDestinationToEnCrypt.Size = New System.Drawing.Size(289, 17)
        Me.lblNameFileDestinationToEnCrypt.TabIndex = 23
        Me.lblNameFileDestinationToEnCrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderPath.ForeColor = System.Drawing.Color.Black
        Me.txtFolderPath.Location = New System.Drawing.Point(134, 92)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(235, 23)
        Me.txtFolderPath.TabIndex = 26
        '
        'lblInfoPassword
        '
        Me.lblInfoPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfoPassword.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoPassword.ForeColor = System.Drawing.Color.DimGray
        Me.lblInfoPassword.Location = New System.Drawing.Point(12, 8)
        Me.lblInfoPassword.Name = "lblInfoPassword"
        Me.lblInfoPassword.Size = New System.Drawing.Size(242, 22)
        Me.lblInfoPassword.TabIndex = 27
        Me.lblInfoPassword.Text = "Encrypt - Descrypt Key"
        Me.lblInfoPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(418, 259)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 25)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "Cancel "
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnBrowseFolder
        '
        Me.btnBrowseFolder.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnBrowseFolder.FlatAppearance.BorderSize = 0
        Me.btnBrowseFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBrowseFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnBrowseFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseFolder.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseFolder.Location = New System.Drawing.Point(386, 91)
        Me.btnBrowseFolder.Name = "btnBrowseFolder"
        Me.btnBrowseFolder.Size = New System.Drawing.Size(64, 24)
        Me.btnBrowseFolder.TabIndex = 29
        Me.btnBrowseFolder.Text = "..."
        Me.ToolTip.SetToolTip(Me.btnBrowseFolder, "Browse folder")
        Me.btnBrowseFolder.UseVisualStyleBackColor = False
        '
        'BWEnCrypt
        '
        Me.BWEnCrypt.WorkerSupportsCancellation = True
        '
        'BWDecrypt
        '
        Me.BWDecrypt.WorkerSupportsCancellation = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(-3, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 17)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "File to encrypt - decrypt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(-3, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 17)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "File output (encrypt - decrypt):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(-8, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 17)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Messages Info:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblNumberOfFiles
        '
        Me.lblNumberOfFiles.BackColor = System.Drawing.Color.White
        Me.lblNumberOfFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumberOfFiles.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberOfFiles.ForeColor = System.Drawing.Color.Black
        Me.lblNumberOfFiles.Location = New System.Drawing.Point(368, 133)
        Me.lblNumberOfFiles.Name = "lblNumberOfFiles"
        Me.lblNumberOfFiles.Size = New System.Drawing.Size(82, 30)
        Me.lblNumberOfFiles.TabIndex = 33
        Me.lblNumberOfFiles.Text = " "
        Me.lblNumberOfFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelEnDeCrypt
        '
        Me.PanelEnDeCrypt.Controls.Add(Me.txtPassEncryptDecrypt2)
        Me.PanelEnDeCrypt.Controls.Add(Me.txtPassEncryptDecrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.btnDecrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.btnEncrypt)
        Me.PanelEnDeCrypt.Controls.Add(Me.lblInfoPassword)
        Me.PanelEnDeCrypt.Location = New System.Drawing.Point(0, 254)
        Me.PanelEnDeCrypt.Name = "PanelEnDeCrypt"
        Me.PanelEnDeCrypt.Size = New System.Drawing.Size(405, 69)
        Me.PanelEnDeCrypt.TabIndex = 34
        '
        'txtPassEncryptDecrypt2
        '
        Me.txtPassEncryptDecrypt2.Location = New System.Drawing.Point(147, 43)
        Me.txtPassEncryptDecrypt2.Name = "txtPassEncryptDecrypt2"
        Me.txtPassEncryptDecrypt2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassEncryptDecrypt2.Size = New System.Drawing.Size(107, 20)
        Me.txtPassEncryptDecrypt2.TabIndex = 36
        Me.txtPassEncryptDecrypt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPassEncryptDecrypt
        '
        Me.txtPassEncryptDecrypt.Location = New System.Drawing.Point(15, 43)
        Me.txtPassEncryptDecrypt.Name = "txtPassEncryptDecrypt"
        Me.txtPassEncryptDecrypt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassEncryptDecrypt.Size = New System.Drawing.Size(103, 20)
        Me.txtPassEncryptDecrypt.TabIndex = 35
        Me.txtPassEncryptDecrypt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(18, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Select Folder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.CornflowerBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(418, 295)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 24)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(194, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(219, 28)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Encryption Decryption"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(489, 450)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PanelEnDeCrypt)
        Me.Controls.Add(Me.btnBrowseFolder)
        Me.Controls.Add(Me.lblNumberOfFiles)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMessagesInfo)
        Me.Controls.Add(Me.pbStatus)
        Me.Controls.Add(Me.lblNameFileToEnCrypt)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNameFileDestinationToEnCrypt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Encrypt - Decrypt Files"
        Me.PanelEnDeCrypt.ResumeLayout(False)
        Me.PanelEnDeCrypt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNameFileToEnCrypt As System.Windows.Forms.Label
    Friend WithEvents pbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessagesInfo As System.Windows.Forms.Label
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents lblNameFileDestinationToEnCrypt As System.Windows.Forms.Label
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInfoPassword As System.Windows.Forms.Label
    Friend WithEvents BWEnCrypt As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWDecrypt As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfFiles As System.Windows.Forms.Label
    Friend WithEvents PanelEnDeCrypt As System.Windows.Forms.Panel
    Friend WithEvents txtPassEncryptDecrypt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPassEncryptDecrypt2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
