<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1Prescription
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
        Me.lblPrescriptionDate = New System.Windows.Forms.Label()
        Me.dtpPrescriptionDate = New System.Windows.Forms.DateTimePicker()
        Me.lblWeightMeasure = New System.Windows.Forms.Label()
        Me.TxtboxWeight = New System.Windows.Forms.TextBox()
        Me.lblVet = New System.Windows.Forms.Label()
        Me.TxtboxVet = New System.Windows.Forms.TextBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblDosage = New System.Windows.Forms.Label()
        Me.TxtboxDosage = New System.Windows.Forms.TextBox()
        Me.lblTimesPerDay = New System.Windows.Forms.Label()
        Me.numUpDwnTimesPerDay = New System.Windows.Forms.NumericUpDown()
        Me.lblRemindFor = New System.Windows.Forms.Label()
        Me.numUpDwnDuration = New System.Windows.Forms.NumericUpDown()
        Me.lstboxTimeFactor = New System.Windows.Forms.ListBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMedicine = New System.Windows.Forms.Label()
        Me.lstboxMedicines = New System.Windows.Forms.ListBox()
        Me.chkboxOtherMed = New System.Windows.Forms.CheckBox()
        Me.TxtboxOtherMed = New System.Windows.Forms.TextBox()
        Me.chkboxAddToSavedMeds = New System.Windows.Forms.CheckBox()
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
        'lblPrescriptionDate
        '
        Me.lblPrescriptionDate.Location = New System.Drawing.Point(40, 183)
        Me.lblPrescriptionDate.Name = "lblPrescriptionDate"
        Me.lblPrescriptionDate.Size = New System.Drawing.Size(144, 17)
        Me.lblPrescriptionDate.TabIndex = 3
        Me.lblPrescriptionDate.Text = "Prescription Date*"
        Me.lblPrescriptionDate.AutoSize = True
        '
        'dtpPrescriptionDate
        '
        Me.dtpPrescriptionDate.Location = New System.Drawing.Point(200, 180)
        Me.dtpPrescriptionDate.Name = "dtpPrescriptionDate"
        Me.dtpPrescriptionDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpPrescriptionDate.TabIndex = 4
        Me.dtpPrescriptionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblWeightMeasure
        '
        Me.lblWeightMeasure.Location = New System.Drawing.Point(40, 218)
        Me.lblWeightMeasure.Name = "lblWeightMeasure"
        Me.lblWeightMeasure.Size = New System.Drawing.Size(104, 17)
        Me.lblWeightMeasure.TabIndex = 5
        Me.lblWeightMeasure.Text = "Weight in lbs"
        Me.lblWeightMeasure.AutoSize = True
        '
        'TxtboxWeight
        '
        Me.TxtboxWeight.Location = New System.Drawing.Point(200, 215)
        Me.TxtboxWeight.Name = "TxtboxWeight"
        Me.TxtboxWeight.Size = New System.Drawing.Size(80, 22)
        Me.TxtboxWeight.TabIndex = 6
        Me.TxtboxWeight.Text = ""
        '
        'lblVet
        '
        Me.lblVet.Location = New System.Drawing.Point(40, 253)
        Me.lblVet.Name = "lblVet"
        Me.lblVet.Size = New System.Drawing.Size(96, 17)
        Me.lblVet.TabIndex = 7
        Me.lblVet.Text = "Veterinarian"
        Me.lblVet.AutoSize = True
        '
        'TxtboxVet
        '
        Me.TxtboxVet.Location = New System.Drawing.Point(200, 250)
        Me.TxtboxVet.Name = "TxtboxVet"
        Me.TxtboxVet.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxVet.TabIndex = 8
        Me.TxtboxVet.Text = ""
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(40, 288)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(48, 17)
        Me.lblClinic.TabIndex = 9
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.AutoSize = True
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(200, 285)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxClinic.TabIndex = 10
        Me.TxtboxClinic.Text = ""
        '
        'lblDosage
        '
        Me.lblDosage.Location = New System.Drawing.Point(40, 323)
        Me.lblDosage.Name = "lblDosage"
        Me.lblDosage.Size = New System.Drawing.Size(56, 17)
        Me.lblDosage.TabIndex = 11
        Me.lblDosage.Text = "Dosage*"
        Me.lblDosage.AutoSize = True
        '
        'TxtboxDosage
        '
        Me.TxtboxDosage.Location = New System.Drawing.Point(200, 320)
        Me.TxtboxDosage.Name = "TxtboxDosage"
        Me.TxtboxDosage.Size = New System.Drawing.Size(400, 22)
        Me.TxtboxDosage.TabIndex = 12
        Me.TxtboxDosage.Text = ""
        '
        'lblTimesPerDay
        '
        Me.lblTimesPerDay.Location = New System.Drawing.Point(40, 358)
        Me.lblTimesPerDay.Name = "lblTimesPerDay"
        Me.lblTimesPerDay.Size = New System.Drawing.Size(104, 17)
        Me.lblTimesPerDay.TabIndex = 13
        Me.lblTimesPerDay.Text = "Times per Day"
        Me.lblTimesPerDay.AutoSize = True
        '
        'numUpDwnTimesPerDay
        '
        Me.numUpDwnTimesPerDay.Location = New System.Drawing.Point(200, 355)
        Me.numUpDwnTimesPerDay.Name = "numUpDwnTimesPerDay"
        Me.numUpDwnTimesPerDay.Size = New System.Drawing.Size(50, 22)
        Me.numUpDwnTimesPerDay.TabIndex = 14
        Me.numUpDwnTimesPerDay.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'lblRemindFor
        '
        Me.lblRemindFor.Location = New System.Drawing.Point(40, 393)
        Me.lblRemindFor.Name = "lblRemindFor"
        Me.lblRemindFor.Size = New System.Drawing.Size(104, 17)
        Me.lblRemindFor.TabIndex = 15
        Me.lblRemindFor.Text = "Reminders for"
        Me.lblRemindFor.AutoSize = True
        '
        'numUpDwnDuration
        '
        Me.numUpDwnDuration.Location = New System.Drawing.Point(200, 390)
        Me.numUpDwnDuration.Name = "numUpDwnDuration"
        Me.numUpDwnDuration.Size = New System.Drawing.Size(50, 22)
        Me.numUpDwnDuration.TabIndex = 16
        Me.numUpDwnDuration.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        '
        'lstboxTimeFactor
        '
        Me.lstboxTimeFactor.Location = New System.Drawing.Point(260, 390)
        Me.lstboxTimeFactor.Name = "lstboxTimeFactor"
        Me.lstboxTimeFactor.Size = New System.Drawing.Size(100, 52)
        Me.lstboxTimeFactor.TabIndex = 17
        Me.lstboxTimeFactor.Items.AddRange(New Object() {"Days", "Weeks", "Months"})
        Me.lstboxTimeFactor.ItemHeight = 16
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(40, 463)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(160, 17)
        Me.lblNotes.TabIndex = 18
        Me.lblNotes.Text = "Special Instructions"
        Me.lblNotes.AutoSize = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(200, 460)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(450, 100)
        Me.TxtboxNotes.TabIndex = 19
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblMedicine
        '
        Me.lblMedicine.Location = New System.Drawing.Point(700, 183)
        Me.lblMedicine.Name = "lblMedicine"
        Me.lblMedicine.Size = New System.Drawing.Size(72, 17)
        Me.lblMedicine.TabIndex = 20
        Me.lblMedicine.Text = "Medicine*"
        Me.lblMedicine.AutoSize = True
        '
        'lstboxMedicines
        '
        Me.lstboxMedicines.Location = New System.Drawing.Point(860, 180)
        Me.lstboxMedicines.Name = "lstboxMedicines"
        Me.lstboxMedicines.Size = New System.Drawing.Size(250, 180)
        Me.lstboxMedicines.TabIndex = 21
        Me.lstboxMedicines.ItemHeight = 16
        '
        'chkboxOtherMed
        '
        Me.chkboxOtherMed.Location = New System.Drawing.Point(860, 370)
        Me.chkboxOtherMed.Name = "chkboxOtherMed"
        Me.chkboxOtherMed.Size = New System.Drawing.Size(102, 21)
        Me.chkboxOtherMed.TabIndex = 22
        Me.chkboxOtherMed.Text = "Other Med"
        Me.chkboxOtherMed.AutoSize = True
        '
        'TxtboxOtherMed
        '
        Me.TxtboxOtherMed.Location = New System.Drawing.Point(970, 370)
        Me.TxtboxOtherMed.Name = "TxtboxOtherMed"
        Me.TxtboxOtherMed.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxOtherMed.TabIndex = 23
        Me.TxtboxOtherMed.Text = ""
        '
        'chkboxAddToSavedMeds
        '
        Me.chkboxAddToSavedMeds.Location = New System.Drawing.Point(860, 405)
        Me.chkboxAddToSavedMeds.Name = "chkboxAddToSavedMeds"
        Me.chkboxAddToSavedMeds.Size = New System.Drawing.Size(166, 21)
        Me.chkboxAddToSavedMeds.TabIndex = 24
        Me.chkboxAddToSavedMeds.Text = "Add to Saved Meds"
        Me.chkboxAddToSavedMeds.AutoSize = True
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
        'Frm1Prescription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblPrescriptionDate)
        Me.Controls.Add(Me.dtpPrescriptionDate)
        Me.Controls.Add(Me.lblWeightMeasure)
        Me.Controls.Add(Me.TxtboxWeight)
        Me.Controls.Add(Me.lblVet)
        Me.Controls.Add(Me.TxtboxVet)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblDosage)
        Me.Controls.Add(Me.TxtboxDosage)
        Me.Controls.Add(Me.lblTimesPerDay)
        Me.Controls.Add(Me.numUpDwnTimesPerDay)
        Me.Controls.Add(Me.lblRemindFor)
        Me.Controls.Add(Me.numUpDwnDuration)
        Me.Controls.Add(Me.lstboxTimeFactor)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMedicine)
        Me.Controls.Add(Me.lstboxMedicines)
        Me.Controls.Add(Me.chkboxOtherMed)
        Me.Controls.Add(Me.TxtboxOtherMed)
        Me.Controls.Add(Me.chkboxAddToSavedMeds)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Prescription"
        Me.Text = "Frm1Prescription"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblPrescriptionDate As Label
    Friend WithEvents dtpPrescriptionDate As DateTimePicker
    Friend WithEvents lblWeightMeasure As Label
    Friend WithEvents TxtboxWeight As TextBox
    Friend WithEvents lblVet As Label
    Friend WithEvents TxtboxVet As TextBox
    Friend WithEvents lblClinic As Label
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents lblDosage As Label
    Friend WithEvents TxtboxDosage As TextBox
    Friend WithEvents lblTimesPerDay As Label
    Friend WithEvents numUpDwnTimesPerDay As NumericUpDown
    Friend WithEvents lblRemindFor As Label
    Friend WithEvents numUpDwnDuration As NumericUpDown
    Friend WithEvents lstboxTimeFactor As ListBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMedicine As Label
    Friend WithEvents lstboxMedicines As ListBox
    Friend WithEvents chkboxOtherMed As CheckBox
    Friend WithEvents TxtboxOtherMed As TextBox
    Friend WithEvents chkboxAddToSavedMeds As CheckBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
