<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1User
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.TxtboxName = New System.Windows.Forms.TextBox()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.TxtboxUserID = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.TxtboxPassword = New System.Windows.Forms.TextBox()
        Me.lblConfirmPassword = New System.Windows.Forms.Label()
        Me.TxtboxConfirm = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.TxtboxPhone = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.TxtboxEmail = New System.Windows.Forms.TextBox()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.CmbboxRole = New System.Windows.Forms.ComboBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.CmbboxClinic = New System.Windows.Forms.ComboBox()
        Me.ChkboxActive = New System.Windows.Forms.CheckBox()
        Me.ChkboxBackups = New System.Windows.Forms.CheckBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(560, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "lblTitle"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(300, 90)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name"
        '
        'TxtboxName
        '
        Me.TxtboxName.Location = New System.Drawing.Point(460, 87)
        Me.TxtboxName.Name = "TxtboxName"
        Me.TxtboxName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxName.TabIndex = 2
        Me.TxtboxName.Text = ""
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.Location = New System.Drawing.Point(300, 125)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Text = "User ID"
        '
        'TxtboxUserID
        '
        Me.TxtboxUserID.Location = New System.Drawing.Point(460, 122)
        Me.TxtboxUserID.Name = "TxtboxUserID"
        Me.TxtboxUserID.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxUserID.TabIndex = 4
        Me.TxtboxUserID.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(300, 160)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Text = "Password"
        '
        'TxtboxPassword
        '
        Me.TxtboxPassword.Location = New System.Drawing.Point(460, 157)
        Me.TxtboxPassword.Name = "TxtboxPassword"
        Me.TxtboxPassword.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxPassword.TabIndex = 6
        Me.TxtboxPassword.Text = ""
        Me.TxtboxPassword.UseSystemPasswordChar = True
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.AutoSize = True
        Me.lblConfirmPassword.Location = New System.Drawing.Point(300, 195)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Text = "Confirm Password"
        '
        'TxtboxConfirm
        '
        Me.TxtboxConfirm.Location = New System.Drawing.Point(460, 192)
        Me.TxtboxConfirm.Name = "TxtboxConfirm"
        Me.TxtboxConfirm.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxConfirm.TabIndex = 8
        Me.TxtboxConfirm.Text = ""
        Me.TxtboxConfirm.UseSystemPasswordChar = True
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(300, 230)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Text = "Phone"
        '
        'TxtboxPhone
        '
        Me.TxtboxPhone.Location = New System.Drawing.Point(460, 227)
        Me.TxtboxPhone.Name = "TxtboxPhone"
        Me.TxtboxPhone.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxPhone.TabIndex = 10
        Me.TxtboxPhone.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(300, 265)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "E-mail"
        '
        'TxtboxEmail
        '
        Me.TxtboxEmail.Location = New System.Drawing.Point(460, 262)
        Me.TxtboxEmail.Name = "TxtboxEmail"
        Me.TxtboxEmail.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxEmail.TabIndex = 12
        Me.TxtboxEmail.Text = ""
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Location = New System.Drawing.Point(300, 300)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Text = "Role"
        '
        'CmbboxRole
        '
        Me.CmbboxRole.Location = New System.Drawing.Point(460, 297)
        Me.CmbboxRole.Name = "CmbboxRole"
        Me.CmbboxRole.Size = New System.Drawing.Size(200, 24)
        Me.CmbboxRole.TabIndex = 14
        Me.CmbboxRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblClinic
        '
        Me.lblClinic.AutoSize = True
        Me.lblClinic.Location = New System.Drawing.Point(300, 335)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Text = "Clinic"
        '
        'CmbboxClinic
        '
        Me.CmbboxClinic.Location = New System.Drawing.Point(460, 332)
        Me.CmbboxClinic.Name = "CmbboxClinic"
        Me.CmbboxClinic.Size = New System.Drawing.Size(300, 24)
        Me.CmbboxClinic.TabIndex = 16
        '
        'ChkboxActive
        '
        Me.ChkboxActive.Location = New System.Drawing.Point(460, 370)
        Me.ChkboxActive.Name = "ChkboxActive"
        Me.ChkboxActive.TabIndex = 17
        Me.ChkboxActive.Text = "Active"
        Me.ChkboxActive.AutoSize = True
        '
        'ChkboxBackups
        '
        Me.ChkboxBackups.Location = New System.Drawing.Point(560, 370)
        Me.ChkboxBackups.Name = "ChkboxBackups"
        Me.ChkboxBackups.TabIndex = 18
        Me.ChkboxBackups.Text = "Authorized to make backups"
        Me.ChkboxBackups.AutoSize = True
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 405)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(460, 402)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 80)
        Me.TxtboxNotes.TabIndex = 20
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 21
        Me.BtnSave.Text = "Save"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 22
        Me.BtnClose.Text = "Close"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1User
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.TxtboxName)
        Me.Controls.Add(Me.lblUserID)
        Me.Controls.Add(Me.TxtboxUserID)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.TxtboxPassword)
        Me.Controls.Add(Me.lblConfirmPassword)
        Me.Controls.Add(Me.TxtboxConfirm)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.TxtboxPhone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.TxtboxEmail)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.CmbboxRole)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.CmbboxClinic)
        Me.Controls.Add(Me.ChkboxActive)
        Me.Controls.Add(Me.ChkboxBackups)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1User"
        Me.Text = "Frm1User"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblName As Label
    Friend WithEvents TxtboxName As TextBox
    Friend WithEvents lblUserID As Label
    Friend WithEvents TxtboxUserID As TextBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents TxtboxPassword As TextBox
    Friend WithEvents lblConfirmPassword As Label
    Friend WithEvents TxtboxConfirm As TextBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents TxtboxPhone As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents TxtboxEmail As TextBox
    Friend WithEvents lblRole As Label
    Friend WithEvents CmbboxRole As ComboBox
    Friend WithEvents lblClinic As Label
    Friend WithEvents CmbboxClinic As ComboBox
    Friend WithEvents ChkboxActive As CheckBox
    Friend WithEvents ChkboxBackups As CheckBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblMessage As Label
End Class
