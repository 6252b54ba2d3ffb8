<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1VoucherQuery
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
        Me.grpboxAnimal = New System.Windows.Forms.GroupBox()
        Me.rbAnimalBoth = New System.Windows.Forms.RadioButton()
        Me.rbDog = New System.Windows.Forms.RadioButton()
        Me.rbCat = New System.Windows.Forms.RadioButton()
        Me.grpboxGender = New System.Windows.Forms.GroupBox()
        Me.rbGenderBoth = New System.Windows.Forms.RadioButton()
        Me.rbMale = New System.Windows.Forms.RadioButton()
        Me.rbFemale = New System.Windows.Forms.RadioButton()
        Me.grpboxCategory = New System.Windows.Forms.GroupBox()
        Me.rbIssued = New System.Windows.Forms.RadioButton()
        Me.rbUsed = New System.Windows.Forms.RadioButton()
        Me.rbUnused = New System.Windows.Forms.RadioButton()
        Me.lblBeginDate = New System.Windows.Forms.Label()
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.BtnQuery = New System.Windows.Forms.Button()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.dgvVouchers = New System.Windows.Forms.DataGridView()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxAnimal.SuspendLayout()
        Me.grpboxGender.SuspendLayout()
        Me.grpboxCategory.SuspendLayout()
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
        'grpboxAnimal
        '
        Me.grpboxAnimal.Controls.Add(Me.rbAnimalBoth)
        Me.grpboxAnimal.Controls.Add(Me.rbDog)
        Me.grpboxAnimal.Controls.Add(Me.rbCat)
        Me.grpboxAnimal.Location = New System.Drawing.Point(20, 60)
        Me.grpboxAnimal.Name = "grpboxAnimal"
        Me.grpboxAnimal.Size = New System.Drawing.Size(250, 50)
        Me.grpboxAnimal.TabIndex = 1
        Me.grpboxAnimal.Text = "Animal"
        '
        'rbAnimalBoth
        '
        Me.rbAnimalBoth.AutoSize = True
        Me.rbAnimalBoth.Location = New System.Drawing.Point(10, 20)
        Me.rbAnimalBoth.Name = "rbAnimalBoth"
        Me.rbAnimalBoth.TabIndex = 2
        Me.rbAnimalBoth.Text = "Both"
        '
        'rbDog
        '
        Me.rbDog.AutoSize = True
        Me.rbDog.Location = New System.Drawing.Point(90, 20)
        Me.rbDog.Name = "rbDog"
        Me.rbDog.TabIndex = 3
        Me.rbDog.Text = "Dog"
        '
        'rbCat
        '
        Me.rbCat.AutoSize = True
        Me.rbCat.Location = New System.Drawing.Point(170, 20)
        Me.rbCat.Name = "rbCat"
        Me.rbCat.TabIndex = 4
        Me.rbCat.Text = "Cat"
        '
        'grpboxGender
        '
        Me.grpboxGender.Controls.Add(Me.rbGenderBoth)
        Me.grpboxGender.Controls.Add(Me.rbMale)
        Me.grpboxGender.Controls.Add(Me.rbFemale)
        Me.grpboxGender.Location = New System.Drawing.Point(290, 60)
        Me.grpboxGender.Name = "grpboxGender"
        Me.grpboxGender.Size = New System.Drawing.Size(280, 50)
        Me.grpboxGender.TabIndex = 5
        Me.grpboxGender.Text = "Gender"
        '
        'rbGenderBoth
        '
        Me.rbGenderBoth.AutoSize = True
        Me.rbGenderBoth.Location = New System.Drawing.Point(10, 20)
        Me.rbGenderBoth.Name = "rbGenderBoth"
        Me.rbGenderBoth.TabIndex = 6
        Me.rbGenderBoth.Text = "Both"
        '
        'rbMale
        '
        Me.rbMale.AutoSize = True
        Me.rbMale.Location = New System.Drawing.Point(90, 20)
        Me.rbMale.Name = "rbMale"
        Me.rbMale.TabIndex = 7
        Me.rbMale.Text = "Male"
        '
        'rbFemale
        '
        Me.rbFemale.AutoSize = True
        Me.rbFemale.Location = New System.Drawing.Point(180, 20)
        Me.rbFemale.Name = "rbFemale"
        Me.rbFemale.TabIndex = 8
        Me.rbFemale.Text = "Female"
        '
        'grpboxCategory
        '
        Me.grpboxCategory.Controls.Add(Me.rbIssued)
        Me.grpboxCategory.Controls.Add(Me.rbUsed)
        Me.grpboxCategory.Controls.Add(Me.rbUnused)
        Me.grpboxCategory.Location = New System.Drawing.Point(590, 60)
        Me.grpboxCategory.Name = "grpboxCategory"
        Me.grpboxCategory.Size = New System.Drawing.Size(330, 50)
        Me.grpboxCategory.TabIndex = 9
        Me.grpboxCategory.Text = "Vouchers"
        '
        'rbIssued
        '
        Me.rbIssued.AutoSize = True
        Me.rbIssued.Location = New System.Drawing.Point(10, 20)
        Me.rbIssued.Name = "rbIssued"
        Me.rbIssued.TabIndex = 10
        Me.rbIssued.Text = "Issued"
        '
        'rbUsed
        '
        Me.rbUsed.AutoSize = True
        Me.rbUsed.Location = New System.Drawing.Point(100, 20)
        Me.rbUsed.Name = "rbUsed"
        Me.rbUsed.TabIndex = 11
        Me.rbUsed.Text = "Used"
        '
        'rbUnused
        '
        Me.rbUnused.AutoSize = True
        Me.rbUnused.Location = New System.Drawing.Point(190, 20)
        Me.rbUnused.Name = "rbUnused"
        Me.rbUnused.TabIndex = 12
        Me.rbUnused.Text = "Not used"
        '
        'lblBeginDate
        '
        Me.lblBeginDate.AutoSize = True
        Me.lblBeginDate.Location = New System.Drawing.Point(940, 60)
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.TabIndex = 13
        Me.lblBeginDate.Text = "Sent from"
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBeginDate.Location = New System.Drawing.Point(1020, 57)
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.Size = New System.Drawing.Size(130, 22)
        Me.dtpBeginDate.TabIndex = 14
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(940, 90)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.TabIndex = 15
        Me.lblEndDate.Text = "to"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEndDate.Location = New System.Drawing.Point(1020, 87)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(130, 22)
        Me.dtpEndDate.TabIndex = 16
        '
        'BtnQuery
        '
        Me.BtnQuery.Location = New System.Drawing.Point(1160, 70)
        Me.BtnQuery.Name = "BtnQuery"
        Me.BtnQuery.Size = New System.Drawing.Size(80, 30)
        Me.BtnQuery.TabIndex = 17
        Me.BtnQuery.Text = "Go"
        Me.BtnQuery.UseVisualStyleBackColor = True
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Location = New System.Drawing.Point(20, 125)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.TabIndex = 18
        Me.lblResults.Text = ""
        '
        'dgvVouchers
        '
        Me.dgvVouchers.AllowUserToAddRows = False
        Me.dgvVouchers.AllowUserToDeleteRows = False
        Me.dgvVouchers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVouchers.ReadOnly = True
        Me.dgvVouchers.Location = New System.Drawing.Point(20, 150)
        Me.dgvVouchers.Name = "dgvVouchers"
        Me.dgvVouchers.Size = New System.Drawing.Size(1220, 410)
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
        'Frm1VoucherQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.grpboxAnimal)
        Me.Controls.Add(Me.grpboxGender)
        Me.Controls.Add(Me.grpboxCategory)
        Me.Controls.Add(Me.lblBeginDate)
        Me.Controls.Add(Me.dtpBeginDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.BtnQuery)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.dgvVouchers)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1VoucherQuery"
        Me.Text = "Frm1VoucherQuery"
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxAnimal.ResumeLayout(False)
        Me.grpboxAnimal.PerformLayout()
        Me.grpboxGender.ResumeLayout(False)
        Me.grpboxGender.PerformLayout()
        Me.grpboxCategory.ResumeLayout(False)
        Me.grpboxCategory.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents grpboxAnimal As GroupBox
    Friend WithEvents rbAnimalBoth As RadioButton
    Friend WithEvents rbDog As RadioButton
    Friend WithEvents rbCat As RadioButton
    Friend WithEvents grpboxGender As GroupBox
    Friend WithEvents rbGenderBoth As RadioButton
    Friend WithEvents rbMale As RadioButton
    Friend WithEvents rbFemale As RadioButton
    Friend WithEvents grpboxCategory As GroupBox
    Friend WithEvents rbIssued As RadioButton
    Friend WithEvents rbUsed As RadioButton
    Friend WithEvents rbUnused As RadioButton
    Friend WithEvents lblBeginDate As Label
    Friend WithEvents dtpBeginDate As DateTimePicker
    Friend WithEvents lblEndDate As Label
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents BtnQuery As Button
    Friend WithEvents lblResults As Label
    Friend WithEvents dgvVouchers As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnClose As Button
End Class
