<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1Vaccination
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblVaccinationKind = New System.Windows.Forms.Label()
        Me.cmbboxKind = New System.Windows.Forms.ComboBox()
        Me.lblVaccinationDate = New System.Windows.Forms.Label()
        Me.dtpVaccinationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblManufacturer = New System.Windows.Forms.Label()
        Me.TxtboxManufacturer = New System.Windows.Forms.TextBox()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.TxtboxSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblExpirationDate = New System.Windows.Forms.Label()
        Me.dtpExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTagNumber = New System.Windows.Forms.Label()
        Me.TxtboxTagNumber = New System.Windows.Forms.TextBox()
        Me.lblVet = New System.Windows.Forms.Label()
        Me.TxtboxVet = New System.Windows.Forms.TextBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.TxtboxLocation = New System.Windows.Forms.TextBox()
        Me.lblDepth = New System.Windows.Forms.Label()
        Me.TxtboxDepth = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 1
        Me.lblObjectIdentification.Text = ""
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1143, 7)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 2
        Me.picboxPhoto.TabStop = False
        '
        'lblVaccinationKind
        '
        Me.lblVaccinationKind.Location = New System.Drawing.Point(40, 183)
        Me.lblVaccinationKind.Name = "lblVaccinationKind"
        Me.lblVaccinationKind.Size = New System.Drawing.Size(136, 17)
        Me.lblVaccinationKind.TabIndex = 3
        Me.lblVaccinationKind.Text = "Vaccination Kind*"
        Me.lblVaccinationKind.AutoSize = True
        '
        'cmbboxKind
        '
        Me.cmbboxKind.Location = New System.Drawing.Point(200, 180)
        Me.cmbboxKind.Name = "cmbboxKind"
        Me.cmbboxKind.Size = New System.Drawing.Size(250, 24)
        Me.cmbboxKind.TabIndex = 4
        '
        'lblVaccinationDate
        '
        Me.lblVaccinationDate.Location = New System.Drawing.Point(40, 218)
        Me.lblVaccinationDate.Name = "lblVaccinationDate"
        Me.lblVaccinationDate.Size = New System.Drawing.Size(136, 17)
        Me.lblVaccinationDate.TabIndex = 5
        Me.lblVaccinationDate.Text = "Vaccination Date*"
        Me.lblVaccinationDate.AutoSize = True
        '
        'dtpVaccinationDate
        '
        Me.dtpVaccinationDate.Location = New System.Drawing.Point(200, 215)
        Me.dtpVaccinationDate.Name = "dtpVaccinationDate"
        Me.dtpVaccinationDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpVaccinationDate.TabIndex = 6
        Me.dtpVaccinationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblManufacturer
        '
        Me.lblManufacturer.Location = New System.Drawing.Point(40, 253)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(96, 17)
        Me.lblManufacturer.TabIndex = 7
        Me.lblManufacturer.Text = "Manufacturer"
        Me.lblManufacturer.AutoSize = True
        '
        'TxtboxManufacturer
        '
        Me.TxtboxManufacturer.Location = New System.Drawing.Point(200, 250)
        Me.TxtboxManufacturer.Name = "TxtboxManufacturer"
        Me.TxtboxManufacturer.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxManufacturer.TabIndex = 8
        Me.TxtboxManufacturer.Text = ""
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(40, 288)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(104, 17)
        Me.lblSerialNumber.TabIndex = 9
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.AutoSize = True
        '
        'TxtboxSerialNumber
        '
        Me.TxtboxSerialNumber.Location = New System.Drawing.Point(200, 285)
        Me.TxtboxSerialNumber.Name = "TxtboxSerialNumber"
        Me.TxtboxSerialNumber.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxSerialNumber.TabIndex = 10
        Me.TxtboxSerialNumber.Text = ""
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Location = New System.Drawing.Point(40, 323)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(120, 17)
        Me.lblExpirationDate.TabIndex = 11
        Me.lblExpirationDate.Text = "Expiration Date"
        Me.lblExpirationDate.AutoSize = True
        '
        'dtpExpirationDate
        '
        Me.dtpExpirationDate.Location = New System.Drawing.Point(200, 320)
        Me.dtpExpirationDate.Name = "dtpExpirationDate"
        Me.dtpExpirationDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpExpirationDate.TabIndex = 12
        Me.dtpExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblTagNumber
        '
        Me.lblTagNumber.Location = New System.Drawing.Point(40, 358)
        Me.lblTagNumber.Name = "lblTagNumber"
        Me.lblTagNumber.Size = New System.Drawing.Size(80, 17)
        Me.lblTagNumber.TabIndex = 13
        Me.lblTagNumber.Text = "Tag Number"
        Me.lblTagNumber.AutoSize = True
        '
        'TxtboxTagNumber
        '
        Me.TxtboxTagNumber.Location = New System.Drawing.Point(200, 355)
        Me.TxtboxTagNumber.Name = "TxtboxTagNumber"
        Me.TxtboxTagNumber.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxTagNumber.TabIndex = 14
        Me.TxtboxTagNumber.Text = ""
        '
        'lblVet
        '
        Me.lblVet.Location = New System.Drawing.Point(500, 183)
        Me.lblVet.Name = "lblVet"
        Me.lblVet.Size = New System.Drawing.Size(96, 17)
        Me.lblVet.TabIndex = 15
        Me.lblVet.Text = "Veterinarian"
        Me.lblVet.AutoSize = True
        '
        'TxtboxVet
        '
        Me.TxtboxVet.Location = New System.Drawing.Point(660, 180)
        Me.TxtboxVet.Name = "TxtboxVet"
        Me.TxtboxVet.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxVet.TabIndex = 16
        Me.TxtboxVet.Text = ""
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(500, 218)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(48, 17)
        Me.lblClinic.TabIndex = 17
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.AutoSize = True
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(660, 215)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxClinic.TabIndex = 18
        Me.TxtboxClinic.Text = ""
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(500, 253)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(112, 17)
        Me.lblLocation.TabIndex = 19
        Me.lblLocation.Text = "Location Given"
        Me.lblLocation.AutoSize = True
        '
        'TxtboxLocation
        '
        Me.TxtboxLocation.Location = New System.Drawing.Point(660, 250)
        Me.TxtboxLocation.Name = "TxtboxLocation"
        Me.TxtboxLocation.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxLocation.TabIndex = 20
        Me.TxtboxLocation.Text = ""
        '
        'lblDepth
        '
        Me.lblDepth.Location = New System.Drawing.Point(500, 288)
        Me.lblDepth.Name = "lblDepth"
        Me.lblDepth.Size = New System.Drawing.Size(88, 17)
        Me.lblDepth.TabIndex = 21
        Me.lblDepth.Text = "Depth Given"
        Me.lblDepth.AutoSize = True
        '
        'TxtboxDepth
        '
        Me.TxtboxDepth.Location = New System.Drawing.Point(660, 285)
        Me.TxtboxDepth.Name = "TxtboxDepth"
        Me.TxtboxDepth.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxDepth.TabIndex = 22
        Me.TxtboxDepth.Text = ""
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(40, 398)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(40, 17)
        Me.lblNotes.TabIndex = 23
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.AutoSize = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(200, 395)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(710, 120)
        Me.TxtboxNotes.TabIndex = 24
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 25
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(1014, 582)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 26
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1124, 582)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 27
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1234, 582)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 28
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Vaccination
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblVaccinationKind)
        Me.Controls.Add(Me.cmbboxKind)
        Me.Controls.Add(Me.lblVaccinationDate)
        Me.Controls.Add(Me.dtpVaccinationDate)
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.TxtboxManufacturer)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.TxtboxSerialNumber)
        Me.Controls.Add(Me.lblExpirationDate)
        Me.Controls.Add(Me.dtpExpirationDate)
        Me.Controls.Add(Me.lblTagNumber)
        Me.Controls.Add(Me.TxtboxTagNumber)
        Me.Controls.Add(Me.lblVet)
        Me.Controls.Add(Me.TxtboxVet)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.TxtboxLocation)
        Me.Controls.Add(Me.lblDepth)
        Me.Controls.Add(Me.TxtboxDepth)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Vaccination"
        Me.Text = "Frm1Vaccination"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblVaccinationKind As Label
    Friend WithEvents cmbboxKind As ComboBox
    Friend WithEvents lblVaccinationDate As Label
    Friend WithEvents dtpVaccinationDate As DateTimePicker
    Friend WithEvents lblManufacturer As Label
    Friend WithEvents TxtboxManufacturer As TextBox
    Friend WithEvents lblSerialNumber As Label
    Friend WithEvents TxtboxSerialNumber As TextBox
    Friend WithEvents lblExpirationDate As Label
    Friend WithEvents dtpExpirationDate As DateTimePicker
    Friend WithEvents lblTagNumber As Label
    Friend WithEvents TxtboxTagNumber As TextBox
    Friend WithEvents lblVet As Label
    Friend WithEvents TxtboxVet As TextBox
    Friend WithEvents lblClinic As Label
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents TxtboxLocation As TextBox
    Friend WithEvents lblDepth As Label
    Friend WithEvents TxtboxDepth As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
