<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Event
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblEventDate = New System.Windows.Forms.Label()
        Me.dtpEventDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.TxtboxEventName = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.TxtboxLocation = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.TxtboxCity = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TxtboxState = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.TxtboxZip = New System.Windows.Forms.TextBox()
        Me.lblLead = New System.Windows.Forms.Label()
        Me.TxtboxLead = New System.Windows.Forms.TextBox()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.TxtboxContact = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.TxtboxPhone = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.TxtboxEmail = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.TxtboxWebsite = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(500, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(13, 590)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "lblMessage"
        '
        'lblEventDate
        '
        Me.lblEventDate.AutoSize = True
        Me.lblEventDate.Location = New System.Drawing.Point(300, 83)
        Me.lblEventDate.Name = "lblEventDate"
        Me.lblEventDate.Size = New System.Drawing.Size(100, 17)
        Me.lblEventDate.TabIndex = 3
        Me.lblEventDate.Text = "Event Date"
        '
        'dtpEventDate
        '
        Me.dtpEventDate.Location = New System.Drawing.Point(420, 80)
        Me.dtpEventDate.Name = "dtpEventDate"
        Me.dtpEventDate.Size = New System.Drawing.Size(200, 22)
        Me.dtpEventDate.TabIndex = 4
        Me.dtpEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Location = New System.Drawing.Point(300, 117)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(100, 17)
        Me.lblEventName.TabIndex = 5
        Me.lblEventName.Text = "Event Name*"
        '
        'TxtboxEventName
        '
        Me.TxtboxEventName.Location = New System.Drawing.Point(420, 114)
        Me.TxtboxEventName.Name = "TxtboxEventName"
        Me.TxtboxEventName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxEventName.TabIndex = 6
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(300, 151)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(100, 17)
        Me.lblLocation.TabIndex = 7
        Me.lblLocation.Text = "Location"
        '
        'TxtboxLocation
        '
        Me.TxtboxLocation.Location = New System.Drawing.Point(420, 148)
        Me.TxtboxLocation.Name = "TxtboxLocation"
        Me.TxtboxLocation.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxLocation.TabIndex = 8
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(300, 185)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(100, 17)
        Me.lblCity.TabIndex = 9
        Me.lblCity.Text = "City"
        '
        'TxtboxCity
        '
        Me.TxtboxCity.Location = New System.Drawing.Point(420, 182)
        Me.TxtboxCity.Name = "TxtboxCity"
        Me.TxtboxCity.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxCity.TabIndex = 10
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(300, 219)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(100, 17)
        Me.lblState.TabIndex = 11
        Me.lblState.Text = "State"
        '
        'TxtboxState
        '
        Me.TxtboxState.Location = New System.Drawing.Point(420, 216)
        Me.TxtboxState.Name = "TxtboxState"
        Me.TxtboxState.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxState.TabIndex = 12
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(300, 253)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(100, 17)
        Me.lblZip.TabIndex = 13
        Me.lblZip.Text = "Zip"
        '
        'TxtboxZip
        '
        Me.TxtboxZip.Location = New System.Drawing.Point(420, 250)
        Me.TxtboxZip.Name = "TxtboxZip"
        Me.TxtboxZip.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxZip.TabIndex = 14
        '
        'lblLead
        '
        Me.lblLead.AutoSize = True
        Me.lblLead.Location = New System.Drawing.Point(300, 287)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(100, 17)
        Me.lblLead.TabIndex = 15
        Me.lblLead.Text = "Lead"
        '
        'TxtboxLead
        '
        Me.TxtboxLead.Location = New System.Drawing.Point(420, 284)
        Me.TxtboxLead.Name = "TxtboxLead"
        Me.TxtboxLead.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxLead.TabIndex = 16
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Location = New System.Drawing.Point(300, 321)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(100, 17)
        Me.lblContact.TabIndex = 17
        Me.lblContact.Text = "Contact"
        '
        'TxtboxContact
        '
        Me.TxtboxContact.Location = New System.Drawing.Point(420, 318)
        Me.TxtboxContact.Name = "TxtboxContact"
        Me.TxtboxContact.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxContact.TabIndex = 18
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(300, 355)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(100, 17)
        Me.lblPhone.TabIndex = 19
        Me.lblPhone.Text = "Phone"
        '
        'TxtboxPhone
        '
        Me.TxtboxPhone.Location = New System.Drawing.Point(420, 352)
        Me.TxtboxPhone.Name = "TxtboxPhone"
        Me.TxtboxPhone.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxPhone.TabIndex = 20
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(300, 389)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(100, 17)
        Me.lblEmail.TabIndex = 21
        Me.lblEmail.Text = "Email"
        '
        'TxtboxEmail
        '
        Me.TxtboxEmail.Location = New System.Drawing.Point(420, 386)
        Me.TxtboxEmail.Name = "TxtboxEmail"
        Me.TxtboxEmail.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxEmail.TabIndex = 22
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Location = New System.Drawing.Point(300, 423)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(100, 17)
        Me.lblWebsite.TabIndex = 23
        Me.lblWebsite.Text = "Website"
        '
        'TxtboxWebsite
        '
        Me.TxtboxWebsite.Location = New System.Drawing.Point(420, 420)
        Me.TxtboxWebsite.Name = "TxtboxWebsite"
        Me.TxtboxWebsite.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxWebsite.TabIndex = 24
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 457)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(100, 17)
        Me.lblNotes.TabIndex = 25
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(420, 454)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 80)
        Me.TxtboxNotes.TabIndex = 26
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(807, 583)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 27
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(915, 583)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 28
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 29
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Event
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblEventDate)
        Me.Controls.Add(Me.dtpEventDate)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.TxtboxEventName)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.TxtboxLocation)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.TxtboxCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.TxtboxState)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.TxtboxZip)
        Me.Controls.Add(Me.lblLead)
        Me.Controls.Add(Me.TxtboxLead)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.TxtboxContact)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.TxtboxPhone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.TxtboxEmail)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.TxtboxWebsite)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Event"
        Me.Text = "Frm1Event"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblEventDate As Label
    Friend WithEvents dtpEventDate As DateTimePicker
    Friend WithEvents lblEventName As Label
    Friend WithEvents TxtboxEventName As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents TxtboxLocation As TextBox
    Friend WithEvents lblCity As Label
    Friend WithEvents TxtboxCity As TextBox
    Friend WithEvents lblState As Label
    Friend WithEvents TxtboxState As TextBox
    Friend WithEvents lblZip As Label
    Friend WithEvents TxtboxZip As TextBox
    Friend WithEvents lblLead As Label
    Friend WithEvents TxtboxLead As TextBox
    Friend WithEvents lblContact As Label
    Friend WithEvents TxtboxContact As TextBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents TxtboxPhone As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents TxtboxEmail As TextBox
    Friend WithEvents lblWebsite As Label
    Friend WithEvents TxtboxWebsite As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnClose As Button
End Class
