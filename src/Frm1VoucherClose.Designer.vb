<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1VoucherClose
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
        Me.lblVoucher = New System.Windows.Forms.Label()
        Me.grpboxUsed = New System.Windows.Forms.GroupBox()
        Me.rbUsed = New System.Windows.Forms.RadioButton()
        Me.rbUnused = New System.Windows.Forms.RadioButton()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblAmountPaid = New System.Windows.Forms.Label()
        Me.TxtboxAmountPaid = New System.Windows.Forms.TextBox()
        Me.lblCheckNumber = New System.Windows.Forms.Label()
        Me.TxtboxCheckNumber = New System.Windows.Forms.TextBox()
        Me.lblDatePaid = New System.Windows.Forms.Label()
        Me.dtpDatePaid = New System.Windows.Forms.DateTimePicker()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxUsed.SuspendLayout()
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
        'lblVoucher
        '
        Me.lblVoucher.AutoSize = True
        Me.lblVoucher.Location = New System.Drawing.Point(300, 120)
        Me.lblVoucher.Name = "lblVoucher"
        Me.lblVoucher.TabIndex = 3
        Me.lblVoucher.Text = ""
        '
        'grpboxUsed
        '
        Me.grpboxUsed.Controls.Add(Me.rbUsed)
        Me.grpboxUsed.Controls.Add(Me.rbUnused)
        Me.grpboxUsed.Location = New System.Drawing.Point(300, 150)
        Me.grpboxUsed.Name = "grpboxUsed"
        Me.grpboxUsed.Size = New System.Drawing.Size(260, 50)
        Me.grpboxUsed.TabIndex = 4
        Me.grpboxUsed.Text = "Voucher"
        '
        'rbUsed
        '
        Me.rbUsed.AutoSize = True
        Me.rbUsed.Location = New System.Drawing.Point(10, 20)
        Me.rbUsed.Name = "rbUsed"
        Me.rbUsed.TabIndex = 5
        Me.rbUsed.Text = "Used"
        '
        'rbUnused
        '
        Me.rbUnused.AutoSize = True
        Me.rbUnused.Location = New System.Drawing.Point(120, 20)
        Me.rbUnused.Name = "rbUnused"
        Me.rbUnused.TabIndex = 6
        Me.rbUnused.Text = "Not used"
        '
        'lblClinic
        '
        Me.lblClinic.AutoSize = True
        Me.lblClinic.Location = New System.Drawing.Point(300, 220)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.TabIndex = 7
        Me.lblClinic.Text = "Clinic"
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(460, 217)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxClinic.TabIndex = 8
        '
        'lblAmountPaid
        '
        Me.lblAmountPaid.AutoSize = True
        Me.lblAmountPaid.Location = New System.Drawing.Point(300, 255)
        Me.lblAmountPaid.Name = "lblAmountPaid"
        Me.lblAmountPaid.TabIndex = 9
        Me.lblAmountPaid.Text = "Amount Paid"
        '
        'TxtboxAmountPaid
        '
        Me.TxtboxAmountPaid.Location = New System.Drawing.Point(460, 252)
        Me.TxtboxAmountPaid.Name = "TxtboxAmountPaid"
        Me.TxtboxAmountPaid.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxAmountPaid.TabIndex = 10
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.AutoSize = True
        Me.lblCheckNumber.Location = New System.Drawing.Point(300, 290)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.TabIndex = 11
        Me.lblCheckNumber.Text = "Check Number"
        '
        'TxtboxCheckNumber
        '
        Me.TxtboxCheckNumber.Location = New System.Drawing.Point(460, 287)
        Me.TxtboxCheckNumber.Name = "TxtboxCheckNumber"
        Me.TxtboxCheckNumber.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxCheckNumber.TabIndex = 12
        '
        'lblDatePaid
        '
        Me.lblDatePaid.AutoSize = True
        Me.lblDatePaid.Location = New System.Drawing.Point(300, 325)
        Me.lblDatePaid.Name = "lblDatePaid"
        Me.lblDatePaid.TabIndex = 13
        Me.lblDatePaid.Text = "Date Paid"
        '
        'dtpDatePaid
        '
        Me.dtpDatePaid.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDatePaid.Location = New System.Drawing.Point(460, 322)
        Me.dtpDatePaid.Name = "dtpDatePaid"
        Me.dtpDatePaid.Size = New System.Drawing.Size(150, 22)
        Me.dtpDatePaid.TabIndex = 14
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 360)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 15
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Location = New System.Drawing.Point(460, 357)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 120)
        Me.TxtboxNotes.TabIndex = 16
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TabIndex = 17
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 18
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 19
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1VoucherClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblVoucher)
        Me.Controls.Add(Me.grpboxUsed)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblAmountPaid)
        Me.Controls.Add(Me.TxtboxAmountPaid)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.TxtboxCheckNumber)
        Me.Controls.Add(Me.lblDatePaid)
        Me.Controls.Add(Me.dtpDatePaid)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1VoucherClose"
        Me.Text = "Frm1VoucherClose"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxUsed.ResumeLayout(False)
        Me.grpboxUsed.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblVoucher As Label
    Friend WithEvents grpboxUsed As GroupBox
    Friend WithEvents rbUsed As RadioButton
    Friend WithEvents rbUnused As RadioButton
    Friend WithEvents lblClinic As Label
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents lblAmountPaid As Label
    Friend WithEvents TxtboxAmountPaid As TextBox
    Friend WithEvents lblCheckNumber As Label
    Friend WithEvents TxtboxCheckNumber As TextBox
    Friend WithEvents lblDatePaid As Label
    Friend WithEvents dtpDatePaid As DateTimePicker
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
