<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Voucher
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
        Me.lblCertsInPastYear = New System.Windows.Forms.Label()
        Me.lblAppReceivedDate = New System.Windows.Forms.Label()
        Me.dtpAppReceivedDate = New System.Windows.Forms.DateTimePicker()
        Me.lblPetsName = New System.Windows.Forms.Label()
        Me.TxtboxPetsName = New System.Windows.Forms.TextBox()
        Me.grpboxAnimal = New System.Windows.Forms.GroupBox()
        Me.rbDog = New System.Windows.Forms.RadioButton()
        Me.rbCat = New System.Windows.Forms.RadioButton()
        Me.grpboxGender = New System.Windows.Forms.GroupBox()
        Me.rbMale = New System.Windows.Forms.RadioButton()
        Me.rbFemale = New System.Windows.Forms.RadioButton()
        Me.lblFeeReceived = New System.Windows.Forms.Label()
        Me.TxtboxFeeReceived = New System.Windows.Forms.TextBox()
        Me.chkboxApproved = New System.Windows.Forms.CheckBox()
        Me.lblVoucherNumber = New System.Windows.Forms.Label()
        Me.TxtboxVoucherNumber = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblSentDate = New System.Windows.Forms.Label()
        Me.dtpSentDate = New System.Windows.Forms.DateTimePicker()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblPickPCO = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxAnimal.SuspendLayout()
        Me.grpboxGender.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(540, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(13, 9)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.TabIndex = 1
        Me.lblObjectIdentification.Text = "lblObjectIdentification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1100, 9)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(140, 110)
        Me.picboxPhoto.TabIndex = 2
        '
        'lblCertsInPastYear
        '
        Me.lblCertsInPastYear.AutoSize = True
        Me.lblCertsInPastYear.Location = New System.Drawing.Point(80, 110)
        Me.lblCertsInPastYear.Name = "lblCertsInPastYear"
        Me.lblCertsInPastYear.TabIndex = 3
        Me.lblCertsInPastYear.Text = ""
        '
        'lblAppReceivedDate
        '
        Me.lblAppReceivedDate.AutoSize = True
        Me.lblAppReceivedDate.Location = New System.Drawing.Point(80, 150)
        Me.lblAppReceivedDate.Name = "lblAppReceivedDate"
        Me.lblAppReceivedDate.TabIndex = 4
        Me.lblAppReceivedDate.Text = "Application Received"
        '
        'dtpAppReceivedDate
        '
        Me.dtpAppReceivedDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpAppReceivedDate.Location = New System.Drawing.Point(260, 147)
        Me.dtpAppReceivedDate.Name = "dtpAppReceivedDate"
        Me.dtpAppReceivedDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpAppReceivedDate.TabIndex = 5
        '
        'lblPetsName
        '
        Me.lblPetsName.AutoSize = True
        Me.lblPetsName.Location = New System.Drawing.Point(80, 185)
        Me.lblPetsName.Name = "lblPetsName"
        Me.lblPetsName.TabIndex = 6
        Me.lblPetsName.Text = "Pet's Name"
        '
        'TxtboxPetsName
        '
        Me.TxtboxPetsName.Location = New System.Drawing.Point(260, 182)
        Me.TxtboxPetsName.Name = "TxtboxPetsName"
        Me.TxtboxPetsName.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxPetsName.TabIndex = 7
        '
        'grpboxAnimal
        '
        Me.grpboxAnimal.Controls.Add(Me.rbDog)
        Me.grpboxAnimal.Controls.Add(Me.rbCat)
        Me.grpboxAnimal.Location = New System.Drawing.Point(80, 215)
        Me.grpboxAnimal.Name = "grpboxAnimal"
        Me.grpboxAnimal.Size = New System.Drawing.Size(180, 50)
        Me.grpboxAnimal.TabIndex = 8
        Me.grpboxAnimal.Text = "Animal"
        '
        'rbDog
        '
        Me.rbDog.AutoSize = True
        Me.rbDog.Location = New System.Drawing.Point(10, 20)
        Me.rbDog.Name = "rbDog"
        Me.rbDog.TabIndex = 9
        Me.rbDog.Text = "Dog"
        '
        'rbCat
        '
        Me.rbCat.AutoSize = True
        Me.rbCat.Location = New System.Drawing.Point(90, 20)
        Me.rbCat.Name = "rbCat"
        Me.rbCat.TabIndex = 10
        Me.rbCat.Text = "Cat"
        '
        'grpboxGender
        '
        Me.grpboxGender.Controls.Add(Me.rbMale)
        Me.grpboxGender.Controls.Add(Me.rbFemale)
        Me.grpboxGender.Location = New System.Drawing.Point(280, 215)
        Me.grpboxGender.Name = "grpboxGender"
        Me.grpboxGender.Size = New System.Drawing.Size(200, 50)
        Me.grpboxGender.TabIndex = 11
        Me.grpboxGender.Text = "Gender"
        '
        'rbMale
        '
        Me.rbMale.AutoSize = True
        Me.rbMale.Location = New System.Drawing.Point(10, 20)
        Me.rbMale.Name = "rbMale"
        Me.rbMale.TabIndex = 12
        Me.rbMale.Text = "Male"
        '
        'rbFemale
        '
        Me.rbFemale.AutoSize = True
        Me.rbFemale.Location = New System.Drawing.Point(100, 20)
        Me.rbFemale.Name = "rbFemale"
        Me.rbFemale.TabIndex = 13
        Me.rbFemale.Text = "Female"
        '
        'lblFeeReceived
        '
        Me.lblFeeReceived.AutoSize = True
        Me.lblFeeReceived.Location = New System.Drawing.Point(80, 285)
        Me.lblFeeReceived.Name = "lblFeeReceived"
        Me.lblFeeReceived.TabIndex = 14
        Me.lblFeeReceived.Text = "Fee Received"
        '
        'TxtboxFeeReceived
        '
        Me.TxtboxFeeReceived.Location = New System.Drawing.Point(260, 282)
        Me.TxtboxFeeReceived.Name = "TxtboxFeeReceived"
        Me.TxtboxFeeReceived.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxFeeReceived.TabIndex = 15
        '
        'chkboxApproved
        '
        Me.chkboxApproved.AutoSize = True
        Me.chkboxApproved.Location = New System.Drawing.Point(400, 284)
        Me.chkboxApproved.Name = "chkboxApproved"
        Me.chkboxApproved.TabIndex = 16
        Me.chkboxApproved.Text = "Approved"
        '
        'lblVoucherNumber
        '
        Me.lblVoucherNumber.AutoSize = True
        Me.lblVoucherNumber.Location = New System.Drawing.Point(80, 320)
        Me.lblVoucherNumber.Name = "lblVoucherNumber"
        Me.lblVoucherNumber.TabIndex = 17
        Me.lblVoucherNumber.Text = "Voucher Number"
        '
        'TxtboxVoucherNumber
        '
        Me.TxtboxVoucherNumber.Location = New System.Drawing.Point(260, 317)
        Me.TxtboxVoucherNumber.Name = "TxtboxVoucherNumber"
        Me.TxtboxVoucherNumber.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxVoucherNumber.TabIndex = 18
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(80, 355)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.TabIndex = 19
        Me.lblAmount.Text = "Voucher Amount"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(260, 352)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxAmount.TabIndex = 20
        '
        'lblSentDate
        '
        Me.lblSentDate.AutoSize = True
        Me.lblSentDate.Location = New System.Drawing.Point(80, 390)
        Me.lblSentDate.Name = "lblSentDate"
        Me.lblSentDate.TabIndex = 21
        Me.lblSentDate.Text = "Sent Date"
        '
        'dtpSentDate
        '
        Me.dtpSentDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpSentDate.Location = New System.Drawing.Point(260, 387)
        Me.dtpSentDate.Name = "dtpSentDate"
        Me.dtpSentDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpSentDate.TabIndex = 22
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(80, 425)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 23
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Location = New System.Drawing.Point(260, 422)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 100)
        Me.TxtboxNotes.TabIndex = 24
        '
        'lblPickPCO
        '
        Me.lblPickPCO.AutoSize = True
        Me.lblPickPCO.Location = New System.Drawing.Point(640, 150)
        Me.lblPickPCO.Name = "lblPickPCO"
        Me.lblPickPCO.TabIndex = 25
        Me.lblPickPCO.Text = "Select the PCO (last name filter)"
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(640, 175)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxLastName.TabIndex = 26
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.Location = New System.Drawing.Point(640, 205)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.Size = New System.Drawing.Size(580, 320)
        Me.DgvPeople.TabIndex = 27
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TabIndex = 28
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 29
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 30
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Voucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblCertsInPastYear)
        Me.Controls.Add(Me.lblAppReceivedDate)
        Me.Controls.Add(Me.dtpAppReceivedDate)
        Me.Controls.Add(Me.lblPetsName)
        Me.Controls.Add(Me.TxtboxPetsName)
        Me.Controls.Add(Me.grpboxAnimal)
        Me.Controls.Add(Me.grpboxGender)
        Me.Controls.Add(Me.lblFeeReceived)
        Me.Controls.Add(Me.TxtboxFeeReceived)
        Me.Controls.Add(Me.chkboxApproved)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.Controls.Add(Me.TxtboxVoucherNumber)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.lblSentDate)
        Me.Controls.Add(Me.dtpSentDate)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblPickPCO)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Voucher"
        Me.Text = "Frm1Voucher"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxAnimal.ResumeLayout(False)
        Me.grpboxAnimal.PerformLayout()
        Me.grpboxGender.ResumeLayout(False)
        Me.grpboxGender.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblCertsInPastYear As Label
    Friend WithEvents lblAppReceivedDate As Label
    Friend WithEvents dtpAppReceivedDate As DateTimePicker
    Friend WithEvents lblPetsName As Label
    Friend WithEvents TxtboxPetsName As TextBox
    Friend WithEvents grpboxAnimal As GroupBox
    Friend WithEvents rbDog As RadioButton
    Friend WithEvents rbCat As RadioButton
    Friend WithEvents grpboxGender As GroupBox
    Friend WithEvents rbMale As RadioButton
    Friend WithEvents rbFemale As RadioButton
    Friend WithEvents lblFeeReceived As Label
    Friend WithEvents TxtboxFeeReceived As TextBox
    Friend WithEvents chkboxApproved As CheckBox
    Friend WithEvents lblVoucherNumber As Label
    Friend WithEvents TxtboxVoucherNumber As TextBox
    Friend WithEvents lblAmount As Label
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents lblSentDate As Label
    Friend WithEvents dtpSentDate As DateTimePicker
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblPickPCO As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
