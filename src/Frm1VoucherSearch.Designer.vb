<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1VoucherSearch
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
        Me.lblVoucherNo = New System.Windows.Forms.Label()
        Me.TxtboxVoucherNo = New System.Windows.Forms.TextBox()
        Me.lblPetsName = New System.Windows.Forms.Label()
        Me.TxtboxPetsName = New System.Windows.Forms.TextBox()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.TxtboxAnimal = New System.Windows.Forms.TextBox()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.TxtboxGender = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.TxtboxFirstName = New System.Windows.Forms.TextBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblCheckNo = New System.Windows.Forms.Label()
        Me.TxtboxCheckNo = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.dgvVouchers = New System.Windows.Forms.DataGridView()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblVoucherNo
        '
        Me.lblVoucherNo.AutoSize = True
        Me.lblVoucherNo.Location = New System.Drawing.Point(20, 60)
        Me.lblVoucherNo.Name = "lblVoucherNo"
        Me.lblVoucherNo.TabIndex = 1
        Me.lblVoucherNo.Text = "Voucher No."
        '
        'TxtboxVoucherNo
        '
        Me.TxtboxVoucherNo.Location = New System.Drawing.Point(20, 82)
        Me.TxtboxVoucherNo.Name = "TxtboxVoucherNo"
        Me.TxtboxVoucherNo.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxVoucherNo.TabIndex = 2
        '
        'lblPetsName
        '
        Me.lblPetsName.AutoSize = True
        Me.lblPetsName.Location = New System.Drawing.Point(155, 60)
        Me.lblPetsName.Name = "lblPetsName"
        Me.lblPetsName.TabIndex = 3
        Me.lblPetsName.Text = "Pet's Name"
        '
        'TxtboxPetsName
        '
        Me.TxtboxPetsName.Location = New System.Drawing.Point(155, 82)
        Me.TxtboxPetsName.Name = "TxtboxPetsName"
        Me.TxtboxPetsName.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxPetsName.TabIndex = 4
        '
        'lblAnimal
        '
        Me.lblAnimal.AutoSize = True
        Me.lblAnimal.Location = New System.Drawing.Point(290, 60)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.TabIndex = 5
        Me.lblAnimal.Text = "Animal"
        '
        'TxtboxAnimal
        '
        Me.TxtboxAnimal.Location = New System.Drawing.Point(290, 82)
        Me.TxtboxAnimal.Name = "TxtboxAnimal"
        Me.TxtboxAnimal.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxAnimal.TabIndex = 6
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(425, 60)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.TabIndex = 7
        Me.lblGender.Text = "Gender"
        '
        'TxtboxGender
        '
        Me.TxtboxGender.Location = New System.Drawing.Point(425, 82)
        Me.TxtboxGender.Name = "TxtboxGender"
        Me.TxtboxGender.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxGender.TabIndex = 8
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(560, 60)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.TabIndex = 9
        Me.lblLastName.Text = "Last Name"
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(560, 82)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxLastName.TabIndex = 10
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(695, 60)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.TabIndex = 11
        Me.lblFirstName.Text = "First Name"
        '
        'TxtboxFirstName
        '
        Me.TxtboxFirstName.Location = New System.Drawing.Point(695, 82)
        Me.TxtboxFirstName.Name = "TxtboxFirstName"
        Me.TxtboxFirstName.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxFirstName.TabIndex = 12
        '
        'lblClinic
        '
        Me.lblClinic.AutoSize = True
        Me.lblClinic.Location = New System.Drawing.Point(830, 60)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.TabIndex = 13
        Me.lblClinic.Text = "Clinic"
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(830, 82)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxClinic.TabIndex = 14
        '
        'lblCheckNo
        '
        Me.lblCheckNo.AutoSize = True
        Me.lblCheckNo.Location = New System.Drawing.Point(965, 60)
        Me.lblCheckNo.Name = "lblCheckNo"
        Me.lblCheckNo.TabIndex = 15
        Me.lblCheckNo.Text = "Check No."
        '
        'TxtboxCheckNo
        '
        Me.TxtboxCheckNo.Location = New System.Drawing.Point(965, 82)
        Me.TxtboxCheckNo.Name = "TxtboxCheckNo"
        Me.TxtboxCheckNo.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxCheckNo.TabIndex = 16
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(1100, 60)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 17
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(1100, 82)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(125, 22)
        Me.TxtboxNotes.TabIndex = 18
        '
        'dgvVouchers
        '
        Me.dgvVouchers.AllowUserToAddRows = False
        Me.dgvVouchers.AllowUserToDeleteRows = False
        Me.dgvVouchers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVouchers.ReadOnly = True
        Me.dgvVouchers.Location = New System.Drawing.Point(20, 120)
        Me.dgvVouchers.Name = "dgvVouchers"
        Me.dgvVouchers.Size = New System.Drawing.Size(1220, 440)
        Me.dgvVouchers.TabIndex = 19
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TabIndex = 20
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(932, 585)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 21
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 22
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1VoucherSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblVoucherNo)
        Me.Controls.Add(Me.TxtboxVoucherNo)
        Me.Controls.Add(Me.lblPetsName)
        Me.Controls.Add(Me.TxtboxPetsName)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.TxtboxAnimal)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.TxtboxGender)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.TxtboxFirstName)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblCheckNo)
        Me.Controls.Add(Me.TxtboxCheckNo)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.dgvVouchers)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1VoucherSearch"
        Me.Text = "Frm1VoucherSearch"
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblVoucherNo As Label
    Friend WithEvents TxtboxVoucherNo As TextBox
    Friend WithEvents lblPetsName As Label
    Friend WithEvents TxtboxPetsName As TextBox
    Friend WithEvents lblAnimal As Label
    Friend WithEvents TxtboxAnimal As TextBox
    Friend WithEvents lblGender As Label
    Friend WithEvents TxtboxGender As TextBox
    Friend WithEvents lblLastName As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblFirstName As Label
    Friend WithEvents TxtboxFirstName As TextBox
    Friend WithEvents lblClinic As Label
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents lblCheckNo As Label
    Friend WithEvents TxtboxCheckNo As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents dgvVouchers As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnClose As Button
End Class
