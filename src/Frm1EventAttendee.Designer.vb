<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventAttendee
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
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.lblSponsor = New System.Windows.Forms.Label()
        Me.cmbboxSponsor = New System.Windows.Forms.ComboBox()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.dtpDonationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.lblSpaces = New System.Windows.Forms.Label()
        Me.numupdSpaces = New System.Windows.Forms.NumericUpDown()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numupdSpaces, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(200, 60)
        Me.lblObjectIdentification.TabIndex = 3
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(16, 80)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(150, 130)
        Me.picboxPhoto.TabIndex = 4
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Location = New System.Drawing.Point(500, 50)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(100, 17)
        Me.lblEventName.TabIndex = 5
        Me.lblEventName.Text = "event name"
        '
        'lblSponsor
        '
        Me.lblSponsor.AutoSize = True
        Me.lblSponsor.Location = New System.Drawing.Point(300, 113)
        Me.lblSponsor.Name = "lblSponsor"
        Me.lblSponsor.Size = New System.Drawing.Size(100, 17)
        Me.lblSponsor.TabIndex = 6
        Me.lblSponsor.Text = "Sponsor"
        '
        'cmbboxSponsor
        '
        Me.cmbboxSponsor.Location = New System.Drawing.Point(420, 110)
        Me.cmbboxSponsor.Name = "cmbboxSponsor"
        Me.cmbboxSponsor.Size = New System.Drawing.Size(300, 24)
        Me.cmbboxSponsor.TabIndex = 7
        Me.cmbboxSponsor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.Location = New System.Drawing.Point(300, 151)
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Size = New System.Drawing.Size(100, 17)
        Me.lblDonationDate.TabIndex = 8
        Me.lblDonationDate.Text = "Date"
        '
        'dtpDonationDate
        '
        Me.dtpDonationDate.Location = New System.Drawing.Point(420, 148)
        Me.dtpDonationDate.Name = "dtpDonationDate"
        Me.dtpDonationDate.Size = New System.Drawing.Size(200, 22)
        Me.dtpDonationDate.TabIndex = 9
        Me.dtpDonationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(300, 185)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(100, 17)
        Me.lblAmount.TabIndex = 10
        Me.lblAmount.Text = "Amount"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(420, 182)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(120, 22)
        Me.TxtboxAmount.TabIndex = 11
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.Location = New System.Drawing.Point(560, 182)
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Size = New System.Drawing.Size(100, 21)
        Me.chkboxElectronic.TabIndex = 12
        Me.chkboxElectronic.Text = "Electronic"
        Me.chkboxElectronic.UseVisualStyleBackColor = True
        '
        'lblSpaces
        '
        Me.lblSpaces.AutoSize = True
        Me.lblSpaces.Location = New System.Drawing.Point(300, 219)
        Me.lblSpaces.Name = "lblSpaces"
        Me.lblSpaces.Size = New System.Drawing.Size(100, 17)
        Me.lblSpaces.TabIndex = 13
        Me.lblSpaces.Text = "Spaces"
        '
        'numupdSpaces
        '
        Me.numupdSpaces.Location = New System.Drawing.Point(420, 216)
        Me.numupdSpaces.Name = "numupdSpaces"
        Me.numupdSpaces.Size = New System.Drawing.Size(80, 22)
        Me.numupdSpaces.TabIndex = 14
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 253)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(100, 17)
        Me.lblNotes.TabIndex = 15
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(420, 250)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 100)
        Me.TxtboxNotes.TabIndex = 16
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(807, 583)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(915, 583)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 18
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 19
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EventAttendee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.lblSponsor)
        Me.Controls.Add(Me.cmbboxSponsor)
        Me.Controls.Add(Me.lblDonationDate)
        Me.Controls.Add(Me.dtpDonationDate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.chkboxElectronic)
        Me.Controls.Add(Me.lblSpaces)
        Me.Controls.Add(Me.numupdSpaces)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1EventAttendee"
        Me.Text = "Frm1EventAttendee"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numupdSpaces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblEventName As Label
    Friend WithEvents lblSponsor As Label
    Friend WithEvents cmbboxSponsor As ComboBox
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents dtpDonationDate As DateTimePicker
    Friend WithEvents lblAmount As Label
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents lblSpaces As Label
    Friend WithEvents numupdSpaces As NumericUpDown
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnClose As Button
End Class
