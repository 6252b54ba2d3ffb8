<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1SetVaccReminders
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
        Me.lblVaccinations = New System.Windows.Forms.Label()
        Me.dgvVaccinations = New System.Windows.Forms.DataGridView()
        Me.lblDateForCompletion = New System.Windows.Forms.Label()
        Me.dtpCompletionDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDueAgain = New System.Windows.Forms.Label()
        Me.numUpDwnInterval = New System.Windows.Forms.NumericUpDown()
        Me.lstboxInterval = New System.Windows.Forms.ListBox()
        Me.lblReminders = New System.Windows.Forms.Label()
        Me.dgvReminders = New System.Windows.Forms.DataGridView()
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
        'lblVaccinations
        '
        Me.lblVaccinations.Location = New System.Drawing.Point(40, 160)
        Me.lblVaccinations.Name = "lblVaccinations"
        Me.lblVaccinations.Size = New System.Drawing.Size(144, 17)
        Me.lblVaccinations.TabIndex = 3
        Me.lblVaccinations.Text = "Vaccinations Given"
        Me.lblVaccinations.AutoSize = True
        '
        'dgvVaccinations
        '
        Me.dgvVaccinations.Location = New System.Drawing.Point(40, 180)
        Me.dgvVaccinations.Name = "dgvVaccinations"
        Me.dgvVaccinations.Size = New System.Drawing.Size(560, 330)
        Me.dgvVaccinations.TabIndex = 4
        Me.dgvVaccinations.AllowUserToAddRows = False
        Me.dgvVaccinations.AllowUserToDeleteRows = False
        Me.dgvVaccinations.ReadOnly = True
        Me.dgvVaccinations.MultiSelect = True
        Me.dgvVaccinations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVaccinations.RowHeadersWidth = 30
        '
        'lblDateForCompletion
        '
        Me.lblDateForCompletion.Location = New System.Drawing.Point(650, 183)
        Me.lblDateForCompletion.Name = "lblDateForCompletion"
        Me.lblDateForCompletion.Size = New System.Drawing.Size(160, 17)
        Me.lblDateForCompletion.TabIndex = 5
        Me.lblDateForCompletion.Text = "Date for Completion*"
        Me.lblDateForCompletion.AutoSize = True
        '
        'dtpCompletionDate
        '
        Me.dtpCompletionDate.Location = New System.Drawing.Point(810, 180)
        Me.dtpCompletionDate.Name = "dtpCompletionDate"
        Me.dtpCompletionDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpCompletionDate.TabIndex = 6
        Me.dtpCompletionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblDueAgain
        '
        Me.lblDueAgain.Location = New System.Drawing.Point(650, 218)
        Me.lblDueAgain.Name = "lblDueAgain"
        Me.lblDueAgain.Size = New System.Drawing.Size(40, 17)
        Me.lblDueAgain.TabIndex = 7
        Me.lblDueAgain.Text = "Or In"
        Me.lblDueAgain.AutoSize = True
        '
        'numUpDwnInterval
        '
        Me.numUpDwnInterval.Location = New System.Drawing.Point(810, 215)
        Me.numUpDwnInterval.Name = "numUpDwnInterval"
        Me.numUpDwnInterval.Size = New System.Drawing.Size(50, 22)
        Me.numUpDwnInterval.TabIndex = 8
        Me.numUpDwnInterval.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'lstboxInterval
        '
        Me.lstboxInterval.Location = New System.Drawing.Point(870, 215)
        Me.lstboxInterval.Name = "lstboxInterval"
        Me.lstboxInterval.Size = New System.Drawing.Size(100, 68)
        Me.lstboxInterval.TabIndex = 9
        Me.lstboxInterval.Items.AddRange(New Object() {"Days", "Weeks", "Months", "Years"})
        Me.lstboxInterval.ItemHeight = 16
        '
        'lblReminders
        '
        Me.lblReminders.Location = New System.Drawing.Point(650, 300)
        Me.lblReminders.Name = "lblReminders"
        Me.lblReminders.Size = New System.Drawing.Size(136, 17)
        Me.lblReminders.TabIndex = 10
        Me.lblReminders.Text = "Pending Reminders"
        Me.lblReminders.AutoSize = True
        '
        'dgvReminders
        '
        Me.dgvReminders.Location = New System.Drawing.Point(650, 320)
        Me.dgvReminders.Name = "dgvReminders"
        Me.dgvReminders.Size = New System.Drawing.Size(560, 190)
        Me.dgvReminders.TabIndex = 11
        Me.dgvReminders.AllowUserToAddRows = False
        Me.dgvReminders.AllowUserToDeleteRows = False
        Me.dgvReminders.ReadOnly = True
        Me.dgvReminders.MultiSelect = False
        Me.dgvReminders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReminders.RowHeadersWidth = 30
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 12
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
        Me.BtnHelp.TabIndex = 13
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1124, 582)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 14
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1234, 582)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 15
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1SetVaccReminders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblVaccinations)
        Me.Controls.Add(Me.dgvVaccinations)
        Me.Controls.Add(Me.lblDateForCompletion)
        Me.Controls.Add(Me.dtpCompletionDate)
        Me.Controls.Add(Me.lblDueAgain)
        Me.Controls.Add(Me.numUpDwnInterval)
        Me.Controls.Add(Me.lstboxInterval)
        Me.Controls.Add(Me.lblReminders)
        Me.Controls.Add(Me.dgvReminders)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1SetVaccReminders"
        Me.Text = "Frm1SetVaccReminders"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblVaccinations As Label
    Friend WithEvents dgvVaccinations As DataGridView
    Friend WithEvents lblDateForCompletion As Label
    Friend WithEvents dtpCompletionDate As DateTimePicker
    Friend WithEvents lblDueAgain As Label
    Friend WithEvents numUpDwnInterval As NumericUpDown
    Friend WithEvents lstboxInterval As ListBox
    Friend WithEvents lblReminders As Label
    Friend WithEvents dgvReminders As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
