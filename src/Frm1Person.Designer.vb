<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Person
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
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblEntityType = New System.Windows.Forms.Label()
        Me.CmbboxEntityType = New System.Windows.Forms.ComboBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.TxtboxFirstName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.TxtboxStreet = New System.Windows.Forms.TextBox()
        Me.lblStreet2 = New System.Windows.Forms.Label()
        Me.TxtboxStreet2 = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.TxtboxCity = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TxtboxState = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.TxtboxZip = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.TxtboxPhone = New System.Windows.Forms.TextBox()
        Me.lblOtherPhone = New System.Windows.Forms.Label()
        Me.TxtboxOtherPhone = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.TxtboxEmail = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.TxtboxWebsite = New System.Windows.Forms.TextBox()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.TxtboxContact = New System.Windows.Forms.TextBox()
        Me.lblRescueContact = New System.Windows.Forms.Label()
        Me.TxtboxRescueContact = New System.Windows.Forms.TextBox()
        Me.lblFlagReason = New System.Windows.Forms.Label()
        Me.TxtboxFlagReason = New System.Windows.Forms.TextBox()
        Me.lblReasonForExclusion = New System.Windows.Forms.Label()
        Me.TxtboxReasonForExclusion = New System.Windows.Forms.TextBox()
        Me.chkboxMailList = New System.Windows.Forms.CheckBox()
        Me.chkboxRescue = New System.Windows.Forms.CheckBox()
        Me.chkboxClinic = New System.Windows.Forms.CheckBox()
        Me.chkboxFlag = New System.Windows.Forms.CheckBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(500, 11)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Location = New System.Drawing.Point(800, 11)
        Me.picboxPhoto.Size = New System.Drawing.Size(175, 133)
        '
        'lblEntityType
        '
        Me.lblEntityType.AutoSize = True
        Me.lblEntityType.Name = "lblEntityType"
        Me.lblEntityType.Location = New System.Drawing.Point(180, 160)
        Me.lblEntityType.Text = "Type"
        '
        'CmbboxEntityType
        '
        Me.CmbboxEntityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxEntityType.FormattingEnabled = True
        Me.CmbboxEntityType.Items.AddRange(New Object() {"Person", "Company", "Organization"})
        Me.CmbboxEntityType.Name = "CmbboxEntityType"
        Me.CmbboxEntityType.Location = New System.Drawing.Point(330, 157)
        Me.CmbboxEntityType.Size = New System.Drawing.Size(200, 24)
        Me.CmbboxEntityType.TabIndex = 1
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Location = New System.Drawing.Point(180, 193)
        Me.lblFirstName.Text = "First Name"
        '
        'TxtboxFirstName
        '
        Me.TxtboxFirstName.Name = "TxtboxFirstName"
        Me.TxtboxFirstName.Location = New System.Drawing.Point(330, 190)
        Me.TxtboxFirstName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxFirstName.TabIndex = 2
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Location = New System.Drawing.Point(180, 223)
        Me.lblLastName.Text = "Last Name*"
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Location = New System.Drawing.Point(330, 220)
        Me.TxtboxLastName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxLastName.TabIndex = 3
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Location = New System.Drawing.Point(180, 253)
        Me.lblStreet.Text = "Street"
        '
        'TxtboxStreet
        '
        Me.TxtboxStreet.Name = "TxtboxStreet"
        Me.TxtboxStreet.Location = New System.Drawing.Point(330, 250)
        Me.TxtboxStreet.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxStreet.TabIndex = 4
        '
        'lblStreet2
        '
        Me.lblStreet2.AutoSize = True
        Me.lblStreet2.Name = "lblStreet2"
        Me.lblStreet2.Location = New System.Drawing.Point(180, 283)
        Me.lblStreet2.Text = "Street2"
        '
        'TxtboxStreet2
        '
        Me.TxtboxStreet2.Name = "TxtboxStreet2"
        Me.TxtboxStreet2.Location = New System.Drawing.Point(330, 280)
        Me.TxtboxStreet2.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxStreet2.TabIndex = 5
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Location = New System.Drawing.Point(180, 313)
        Me.lblCity.Text = "City"
        '
        'TxtboxCity
        '
        Me.TxtboxCity.Name = "TxtboxCity"
        Me.TxtboxCity.Location = New System.Drawing.Point(330, 310)
        Me.TxtboxCity.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxCity.TabIndex = 6
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Name = "lblState"
        Me.lblState.Location = New System.Drawing.Point(180, 343)
        Me.lblState.Text = "State"
        '
        'TxtboxState
        '
        Me.TxtboxState.Name = "TxtboxState"
        Me.TxtboxState.Location = New System.Drawing.Point(330, 340)
        Me.TxtboxState.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxState.TabIndex = 7
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Location = New System.Drawing.Point(180, 373)
        Me.lblZip.Text = "Zip"
        '
        'TxtboxZip
        '
        Me.TxtboxZip.Name = "TxtboxZip"
        Me.TxtboxZip.Location = New System.Drawing.Point(330, 370)
        Me.TxtboxZip.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxZip.TabIndex = 8
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Location = New System.Drawing.Point(180, 403)
        Me.lblPhone.Text = "Phone"
        '
        'TxtboxPhone
        '
        Me.TxtboxPhone.Name = "TxtboxPhone"
        Me.TxtboxPhone.Location = New System.Drawing.Point(330, 400)
        Me.TxtboxPhone.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxPhone.TabIndex = 9
        '
        'lblOtherPhone
        '
        Me.lblOtherPhone.AutoSize = True
        Me.lblOtherPhone.Name = "lblOtherPhone"
        Me.lblOtherPhone.Location = New System.Drawing.Point(180, 433)
        Me.lblOtherPhone.Text = "Other Phone"
        '
        'TxtboxOtherPhone
        '
        Me.TxtboxOtherPhone.Name = "TxtboxOtherPhone"
        Me.TxtboxOtherPhone.Location = New System.Drawing.Point(330, 430)
        Me.TxtboxOtherPhone.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxOtherPhone.TabIndex = 10
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Location = New System.Drawing.Point(660, 193)
        Me.lblEmail.Text = "Email"
        '
        'TxtboxEmail
        '
        Me.TxtboxEmail.Name = "TxtboxEmail"
        Me.TxtboxEmail.Location = New System.Drawing.Point(810, 190)
        Me.TxtboxEmail.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxEmail.TabIndex = 11
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Location = New System.Drawing.Point(660, 223)
        Me.lblWebsite.Text = "Website"
        '
        'TxtboxWebsite
        '
        Me.TxtboxWebsite.Name = "TxtboxWebsite"
        Me.TxtboxWebsite.Location = New System.Drawing.Point(810, 220)
        Me.TxtboxWebsite.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxWebsite.TabIndex = 12
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Location = New System.Drawing.Point(660, 253)
        Me.lblContact.Text = "Contact"
        '
        'TxtboxContact
        '
        Me.TxtboxContact.Name = "TxtboxContact"
        Me.TxtboxContact.Location = New System.Drawing.Point(810, 250)
        Me.TxtboxContact.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxContact.TabIndex = 13
        '
        'lblRescueContact
        '
        Me.lblRescueContact.AutoSize = True
        Me.lblRescueContact.Name = "lblRescueContact"
        Me.lblRescueContact.Location = New System.Drawing.Point(660, 283)
        Me.lblRescueContact.Text = "Rescue Contact"
        '
        'TxtboxRescueContact
        '
        Me.TxtboxRescueContact.Name = "TxtboxRescueContact"
        Me.TxtboxRescueContact.Location = New System.Drawing.Point(810, 280)
        Me.TxtboxRescueContact.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxRescueContact.TabIndex = 14
        '
        'lblFlagReason
        '
        Me.lblFlagReason.AutoSize = True
        Me.lblFlagReason.Name = "lblFlagReason"
        Me.lblFlagReason.Location = New System.Drawing.Point(660, 313)
        Me.lblFlagReason.Text = "Flag Reason"
        '
        'TxtboxFlagReason
        '
        Me.TxtboxFlagReason.Name = "TxtboxFlagReason"
        Me.TxtboxFlagReason.Location = New System.Drawing.Point(810, 310)
        Me.TxtboxFlagReason.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxFlagReason.TabIndex = 15
        '
        'lblReasonForExclusion
        '
        Me.lblReasonForExclusion.AutoSize = True
        Me.lblReasonForExclusion.Name = "lblReasonForExclusion"
        Me.lblReasonForExclusion.Location = New System.Drawing.Point(660, 343)
        Me.lblReasonForExclusion.Text = "Mail List Exclusion"
        '
        'TxtboxReasonForExclusion
        '
        Me.TxtboxReasonForExclusion.Name = "TxtboxReasonForExclusion"
        Me.TxtboxReasonForExclusion.Location = New System.Drawing.Point(810, 340)
        Me.TxtboxReasonForExclusion.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxReasonForExclusion.TabIndex = 16
        '
        'chkboxMailList
        '
        Me.chkboxMailList.AutoSize = True
        Me.chkboxMailList.UseVisualStyleBackColor = True
        Me.chkboxMailList.Name = "chkboxMailList"
        Me.chkboxMailList.Location = New System.Drawing.Point(810, 370)
        Me.chkboxMailList.TabIndex = 17
        Me.chkboxMailList.Text = "Mail List"
        '
        'chkboxRescue
        '
        Me.chkboxRescue.AutoSize = True
        Me.chkboxRescue.UseVisualStyleBackColor = True
        Me.chkboxRescue.Name = "chkboxRescue"
        Me.chkboxRescue.Location = New System.Drawing.Point(910, 370)
        Me.chkboxRescue.TabIndex = 18
        Me.chkboxRescue.Text = "Rescue"
        '
        'chkboxClinic
        '
        Me.chkboxClinic.AutoSize = True
        Me.chkboxClinic.UseVisualStyleBackColor = True
        Me.chkboxClinic.Name = "chkboxClinic"
        Me.chkboxClinic.Location = New System.Drawing.Point(1000, 370)
        Me.chkboxClinic.TabIndex = 19
        Me.chkboxClinic.Text = "Clinic"
        '
        'chkboxFlag
        '
        Me.chkboxFlag.AutoSize = True
        Me.chkboxFlag.UseVisualStyleBackColor = True
        Me.chkboxFlag.Name = "chkboxFlag"
        Me.chkboxFlag.Location = New System.Drawing.Point(1080, 370)
        Me.chkboxFlag.TabIndex = 20
        Me.chkboxFlag.Text = "Flag"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Location = New System.Drawing.Point(660, 403)
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Location = New System.Drawing.Point(810, 400)
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 80)
        Me.TxtboxNotes.TabIndex = 21
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Location = New System.Drawing.Point(16, 596)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnSave
        '
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Location = New System.Drawing.Point(912, 586)
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 40
        Me.BtnSave.Text = "Save"
        '
        'BtnHelp
        '
        Me.BtnHelp.UseVisualStyleBackColor = True
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Location = New System.Drawing.Point(1020, 586)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 41
        Me.BtnHelp.Text = "Help"
        '
        'BtnClose
        '
        Me.BtnClose.UseVisualStyleBackColor = True
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Location = New System.Drawing.Point(1128, 586)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 42
        Me.BtnClose.Text = "Close"
        '
        'Frm1Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblEntityType)
        Me.Controls.Add(Me.CmbboxEntityType)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.TxtboxFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.TxtboxStreet)
        Me.Controls.Add(Me.lblStreet2)
        Me.Controls.Add(Me.TxtboxStreet2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.TxtboxCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.TxtboxState)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.TxtboxZip)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.TxtboxPhone)
        Me.Controls.Add(Me.lblOtherPhone)
        Me.Controls.Add(Me.TxtboxOtherPhone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.TxtboxEmail)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.TxtboxWebsite)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.TxtboxContact)
        Me.Controls.Add(Me.lblRescueContact)
        Me.Controls.Add(Me.TxtboxRescueContact)
        Me.Controls.Add(Me.lblFlagReason)
        Me.Controls.Add(Me.TxtboxFlagReason)
        Me.Controls.Add(Me.lblReasonForExclusion)
        Me.Controls.Add(Me.TxtboxReasonForExclusion)
        Me.Controls.Add(Me.chkboxMailList)
        Me.Controls.Add(Me.chkboxRescue)
        Me.Controls.Add(Me.chkboxClinic)
        Me.Controls.Add(Me.chkboxFlag)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Person"
        Me.Text = "Frm1Person"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblEntityType As Label
    Friend WithEvents CmbboxEntityType As ComboBox
    Friend WithEvents lblFirstName As Label
    Friend WithEvents TxtboxFirstName As TextBox
    Friend WithEvents lblLastName As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblStreet As Label
    Friend WithEvents TxtboxStreet As TextBox
    Friend WithEvents lblStreet2 As Label
    Friend WithEvents TxtboxStreet2 As TextBox
    Friend WithEvents lblCity As Label
    Friend WithEvents TxtboxCity As TextBox
    Friend WithEvents lblState As Label
    Friend WithEvents TxtboxState As TextBox
    Friend WithEvents lblZip As Label
    Friend WithEvents TxtboxZip As TextBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents TxtboxPhone As TextBox
    Friend WithEvents lblOtherPhone As Label
    Friend WithEvents TxtboxOtherPhone As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents TxtboxEmail As TextBox
    Friend WithEvents lblWebsite As Label
    Friend WithEvents TxtboxWebsite As TextBox
    Friend WithEvents lblContact As Label
    Friend WithEvents TxtboxContact As TextBox
    Friend WithEvents lblRescueContact As Label
    Friend WithEvents TxtboxRescueContact As TextBox
    Friend WithEvents lblFlagReason As Label
    Friend WithEvents TxtboxFlagReason As TextBox
    Friend WithEvents lblReasonForExclusion As Label
    Friend WithEvents TxtboxReasonForExclusion As TextBox
    Friend WithEvents chkboxMailList As CheckBox
    Friend WithEvents chkboxRescue As CheckBox
    Friend WithEvents chkboxClinic As CheckBox
    Friend WithEvents chkboxFlag As CheckBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
