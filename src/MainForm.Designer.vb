<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FileLbl = New System.Windows.Forms.Label()
        Me.FileTb = New System.Windows.Forms.TextBox()
        Me.ChooseFileBtn = New System.Windows.Forms.Button()
        Me.DestFileLbl = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ChooseDestFileBtn = New System.Windows.Forms.Button()
        Me.DestFileTb = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AlgLbl = New System.Windows.Forms.Label()
        Me.AlgCb = New System.Windows.Forms.ComboBox()
        Me.PwdLbl = New System.Windows.Forms.Label()
        Me.PwdTb = New System.Windows.Forms.TextBox()
        Me.ConfirmPwdTb = New System.Windows.Forms.TextBox()
        Me.PwdLbl2 = New System.Windows.Forms.Label()
        Me.PwdCb = New System.Windows.Forms.CheckBox()
        Me.ConfirmPwdCb = New System.Windows.Forms.CheckBox()
        Me.ActionBtn = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EncLvlLb = New System.Windows.Forms.Label()
        Me.EncLvlCb = New System.Windows.Forms.ComboBox()
        Me.EncryptRb = New System.Windows.Forms.RadioButton()
        Me.DecryptRb = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(367, 41)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.kofi2
        Me.PictureBox1.Location = New System.Drawing.Point(252, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 26)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(15, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 19)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "EasyCrypt"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(170, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 34)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Support the developer >>"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(8, 402)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Version 2.01, 22.02.2018"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label2.Location = New System.Drawing.Point(142, 402)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "© 2015 - 2018 Sample Software"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(-36, 393)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(439, 2)
        Me.Label3.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(0, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(367, 2)
        Me.Label4.TabIndex = 4
        '
        'FileLbl
        '
        Me.FileLbl.AutoSize = True
        Me.FileLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FileLbl.Location = New System.Drawing.Point(16, 75)
        Me.FileLbl.Name = "FileLbl"
        Me.FileLbl.Size = New System.Drawing.Size(29, 15)
        Me.FileLbl.TabIndex = 5
        Me.FileLbl.Text = "File:"
        '
        'FileTb
        '
        Me.FileTb.BackColor = System.Drawing.SystemColors.Window
        Me.FileTb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FileTb.Location = New System.Drawing.Point(19, 93)
        Me.FileTb.Name = "FileTb"
        Me.FileTb.ReadOnly = True
        Me.FileTb.Size = New System.Drawing.Size(228, 23)
        Me.FileTb.TabIndex = 6
        '
        'ChooseFileBtn
        '
        Me.ChooseFileBtn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChooseFileBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChooseFileBtn.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ChooseFileBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.ChooseFileBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.ChooseFileBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChooseFileBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChooseFileBtn.Location = New System.Drawing.Point(251, 93)
        Me.ChooseFileBtn.Name = "ChooseFileBtn"
        Me.ChooseFileBtn.Size = New System.Drawing.Size(99, 23)
        Me.ChooseFileBtn.TabIndex = 7
        Me.ChooseFileBtn.Text = "Choose ..."
        Me.ChooseFileBtn.UseVisualStyleBackColor = False
        '
        'DestFileLbl
        '
        Me.DestFileLbl.AutoSize = True
        Me.DestFileLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DestFileLbl.Location = New System.Drawing.Point(16, 129)
        Me.DestFileLbl.Name = "DestFileLbl"
        Me.DestFileLbl.Size = New System.Drawing.Size(72, 15)
        Me.DestFileLbl.TabIndex = 8
        Me.DestFileLbl.Text = "Output File:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(104, 128)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(150, 19)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "Use custom destination"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ChooseDestFileBtn
        '
        Me.ChooseDestFileBtn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChooseDestFileBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChooseDestFileBtn.Enabled = False
        Me.ChooseDestFileBtn.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ChooseDestFileBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.ChooseDestFileBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.ChooseDestFileBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChooseDestFileBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChooseDestFileBtn.Location = New System.Drawing.Point(251, 147)
        Me.ChooseDestFileBtn.Name = "ChooseDestFileBtn"
        Me.ChooseDestFileBtn.Size = New System.Drawing.Size(99, 23)
        Me.ChooseDestFileBtn.TabIndex = 11
        Me.ChooseDestFileBtn.Text = "Choose ..."
        Me.ChooseDestFileBtn.UseVisualStyleBackColor = False
        '
        'DestFileTb
        '
        Me.DestFileTb.BackColor = System.Drawing.SystemColors.Window
        Me.DestFileTb.Enabled = False
        Me.DestFileTb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DestFileTb.Location = New System.Drawing.Point(19, 147)
        Me.DestFileTb.Name = "DestFileTb"
        Me.DestFileTb.ReadOnly = True
        Me.DestFileTb.Size = New System.Drawing.Size(228, 23)
        Me.DestFileTb.TabIndex = 10
        '
        'AlgLbl
        '
        Me.AlgLbl.AutoSize = True
        Me.AlgLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.AlgLbl.Location = New System.Drawing.Point(16, 183)
        Me.AlgLbl.Name = "AlgLbl"
        Me.AlgLbl.Size = New System.Drawing.Size(66, 15)
        Me.AlgLbl.TabIndex = 12
        Me.AlgLbl.Text = "Algorithm:"
        '
        'AlgCb
        '
        Me.AlgCb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AlgCb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.AlgCb.FormattingEnabled = True
        Me.AlgCb.Items.AddRange(New Object() {"AES-256", "AES-128", "TripleDES", "RC2"})
        Me.AlgCb.Location = New System.Drawing.Point(19, 201)
        Me.AlgCb.Name = "AlgCb"
        Me.AlgCb.Size = New System.Drawing.Size(331, 23)
        Me.AlgCb.TabIndex = 13
        '
        'PwdLbl
        '
        Me.PwdLbl.AutoSize = True
        Me.PwdLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PwdLbl.Location = New System.Drawing.Point(16, 237)
        Me.PwdLbl.Name = "PwdLbl"
        Me.PwdLbl.Size = New System.Drawing.Size(62, 15)
        Me.PwdLbl.TabIndex = 14
        Me.PwdLbl.Text = "Password:"
        '
        'PwdTb
        '
        Me.PwdTb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PwdTb.Location = New System.Drawing.Point(19, 255)
        Me.PwdTb.Name = "PwdTb"
        Me.PwdTb.Size = New System.Drawing.Size(156, 23)
        Me.PwdTb.TabIndex = 15
        Me.PwdTb.UseSystemPasswordChar = True
        '
        'ConfirmPwdTb
        '
        Me.ConfirmPwdTb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ConfirmPwdTb.Location = New System.Drawing.Point(194, 255)
        Me.ConfirmPwdTb.Name = "ConfirmPwdTb"
        Me.ConfirmPwdTb.Size = New System.Drawing.Size(156, 23)
        Me.ConfirmPwdTb.TabIndex = 17
        Me.ConfirmPwdTb.UseSystemPasswordChar = True
        '
        'PwdLbl2
        '
        Me.PwdLbl2.AutoSize = True
        Me.PwdLbl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PwdLbl2.Location = New System.Drawing.Point(191, 237)
        Me.PwdLbl2.Name = "PwdLbl2"
        Me.PwdLbl2.Size = New System.Drawing.Size(110, 15)
        Me.PwdLbl2.TabIndex = 16
        Me.PwdLbl2.Text = "Confirm Password:"
        '
        'PwdCb
        '
        Me.PwdCb.AutoSize = True
        Me.PwdCb.Location = New System.Drawing.Point(128, 236)
        Me.PwdCb.Name = "PwdCb"
        Me.PwdCb.Size = New System.Drawing.Size(55, 19)
        Me.PwdCb.TabIndex = 18
        Me.PwdCb.Text = "Show"
        Me.PwdCb.UseVisualStyleBackColor = True
        '
        'ConfirmPwdCb
        '
        Me.ConfirmPwdCb.AutoSize = True
        Me.ConfirmPwdCb.Location = New System.Drawing.Point(303, 236)
        Me.ConfirmPwdCb.Name = "ConfirmPwdCb"
        Me.ConfirmPwdCb.Size = New System.Drawing.Size(55, 19)
        Me.ConfirmPwdCb.TabIndex = 19
        Me.ConfirmPwdCb.Text = "Show"
        Me.ConfirmPwdCb.UseVisualStyleBackColor = True
        '
        'ActionBtn
        '
        Me.ActionBtn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActionBtn.BackColor = System.Drawing.Color.Green
        Me.ActionBtn.FlatAppearance.BorderColor = System.Drawing.Color.DarkGreen
        Me.ActionBtn.FlatAppearance.BorderSize = 0
        Me.ActionBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ActionBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.ActionBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ActionBtn.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ActionBtn.ForeColor = System.Drawing.Color.White
        Me.ActionBtn.Location = New System.Drawing.Point(20, 350)
        Me.ActionBtn.Name = "ActionBtn"
        Me.ActionBtn.Size = New System.Drawing.Size(330, 36)
        Me.ActionBtn.TabIndex = 20
        Me.ActionBtn.Text = "Encrypt!"
        Me.ActionBtn.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(-36, 343)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(439, 2)
        Me.Label11.TabIndex = 21
        '
        'EncLvlLb
        '
        Me.EncLvlLb.AutoSize = True
        Me.EncLvlLb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.EncLvlLb.Location = New System.Drawing.Point(16, 291)
        Me.EncLvlLb.Name = "EncLvlLb"
        Me.EncLvlLb.Size = New System.Drawing.Size(102, 15)
        Me.EncLvlLb.TabIndex = 22
        Me.EncLvlLb.Text = "Encryption Level:"
        '
        'EncLvlCb
        '
        Me.EncLvlCb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EncLvlCb.FormattingEnabled = True
        Me.EncLvlCb.Items.AddRange(New Object() {"Level 1 - Low", "Level 2 - Standard", "Level 3 - High"})
        Me.EncLvlCb.Location = New System.Drawing.Point(19, 309)
        Me.EncLvlCb.Name = "EncLvlCb"
        Me.EncLvlCb.Size = New System.Drawing.Size(331, 23)
        Me.EncLvlCb.TabIndex = 23
        '
        'EncryptRb
        '
        Me.EncryptRb.AutoSize = True
        Me.EncryptRb.Checked = True
        Me.EncryptRb.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.EncryptRb.Location = New System.Drawing.Point(101, 50)
        Me.EncryptRb.Name = "EncryptRb"
        Me.EncryptRb.Size = New System.Drawing.Size(78, 23)
        Me.EncryptRb.TabIndex = 25
        Me.EncryptRb.TabStop = True
        Me.EncryptRb.Text = "Encrypt"
        Me.EncryptRb.UseVisualStyleBackColor = True
        '
        'DecryptRb
        '
        Me.DecryptRb.AutoSize = True
        Me.DecryptRb.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.DecryptRb.Location = New System.Drawing.Point(185, 50)
        Me.DecryptRb.Name = "DecryptRb"
        Me.DecryptRb.Size = New System.Drawing.Size(81, 23)
        Me.DecryptRb.TabIndex = 26
        Me.DecryptRb.Text = "Decrypt"
        Me.DecryptRb.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(367, 426)
        Me.Controls.Add(Me.DecryptRb)
        Me.Controls.Add(Me.EncryptRb)
        Me.Controls.Add(Me.EncLvlCb)
        Me.Controls.Add(Me.EncLvlLb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ActionBtn)
        Me.Controls.Add(Me.ConfirmPwdCb)
        Me.Controls.Add(Me.PwdCb)
        Me.Controls.Add(Me.ConfirmPwdTb)
        Me.Controls.Add(Me.PwdLbl2)
        Me.Controls.Add(Me.PwdTb)
        Me.Controls.Add(Me.PwdLbl)
        Me.Controls.Add(Me.AlgCb)
        Me.Controls.Add(Me.AlgLbl)
        Me.Controls.Add(Me.ChooseDestFileBtn)
        Me.Controls.Add(Me.DestFileTb)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DestFileLbl)
        Me.Controls.Add(Me.ChooseFileBtn)
        Me.Controls.Add(Me.FileTb)
        Me.Controls.Add(Me.FileLbl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyCrypt"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FileLbl As System.Windows.Forms.Label
    Friend WithEvents FileTb As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ChooseFileBtn As System.Windows.Forms.Button
    Friend WithEvents DestFileLbl As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChooseDestFileBtn As System.Windows.Forms.Button
    Friend WithEvents DestFileTb As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AlgLbl As System.Windows.Forms.Label
    Friend WithEvents AlgCb As System.Windows.Forms.ComboBox
    Friend WithEvents PwdLbl As System.Windows.Forms.Label
    Friend WithEvents PwdTb As System.Windows.Forms.TextBox
    Friend WithEvents ConfirmPwdTb As System.Windows.Forms.TextBox
    Friend WithEvents PwdLbl2 As System.Windows.Forms.Label
    Friend WithEvents PwdCb As System.Windows.Forms.CheckBox
    Friend WithEvents ConfirmPwdCb As System.Windows.Forms.CheckBox
    Friend WithEvents ActionBtn As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents EncLvlLb As System.Windows.Forms.Label
    Friend WithEvents EncLvlCb As System.Windows.Forms.ComboBox
    Friend WithEvents EncryptRb As System.Windows.Forms.RadioButton
    Friend WithEvents DecryptRb As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
