<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Donation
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
        Me.lblDonor = New System.Windows.Forms.Label()
        Me.CmbboxDonor = New System.Windows.Forms.ComboBox()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.dtpDonationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.chkboxInKind = New System.Windows.Forms.CheckBox()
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
        'lblDonor
        '
        Me.lblDonor.AutoSize = True
        Me.lblDonor.Name = "lblDonor"
        Me.lblDonor.Location = New System.Drawing.Point(300, 163)
        Me.lblDonor.Text = "Donor*"
        '
        'CmbboxDonor
        '
        Me.CmbboxDonor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxDonor.FormattingEnabled = True
        Me.CmbboxDonor.Name = "CmbboxDonor"
        Me.CmbboxDonor.Location = New System.Drawing.Point(450, 160)
        Me.CmbboxDonor.Size = New System.Drawing.Size(300, 24)
        Me.CmbboxDonor.TabIndex = 1
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Location = New System.Drawing.Point(300, 203)
        Me.lblDonationDate.Text = "Donation Date"
        '
        'dtpDonationDate
        '
        Me.dtpDonationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDonationDate.Name = "dtpDonationDate"
        Me.dtpDonationDate.Location = New System.Drawing.Point(450, 200)
        Me.dtpDonationDate.Size = New System.Drawing.Size(200, 22)
        Me.dtpDonationDate.TabIndex = 2
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Location = New System.Drawing.Point(300, 243)
        Me.lblAmount.Text = "Amount*"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Location = New System.Drawing.Point(450, 240)
        Me.TxtboxAmount.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxAmount.TabIndex = 3
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.UseVisualStyleBackColor = True
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Location = New System.Drawing.Point(450, 280)
        Me.chkboxElectronic.TabIndex = 4
        Me.chkboxElectronic.Text = "Electronic"
        '
        'chkboxInKind
        '
        Me.chkboxInKind.AutoSize = True
        Me.chkboxInKind.UseVisualStyleBackColor = True
        Me.chkboxInKind.Name = "chkboxInKind"
        Me.chkboxInKind.Location = New System.Drawing.Point(600, 280)
        Me.chkboxInKind.TabIndex = 5
        Me.chkboxInKind.Text = "In Kind"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Location = New System.Drawing.Point(300, 323)
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Location = New System.Drawing.Point(450, 320)
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 80)
        Me.TxtboxNotes.TabIndex = 6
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
        'Frm1Donation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblDonor)
        Me.Controls.Add(Me.CmbboxDonor)
        Me.Controls.Add(Me.lblDonationDate)
        Me.Controls.Add(Me.dtpDonationDate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.chkboxElectronic)
        Me.Controls.Add(Me.chkboxInKind)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Donation"
        Me.Text = "Frm1Donation"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblDonor As Label
    Friend WithEvents CmbboxDonor As ComboBox
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents dtpDonationDate As DateTimePicker
    Friend WithEvents lblAmount As Label
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents chkboxInKind As CheckBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
