<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1SingleVaccReminder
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1SingleVaccReminder))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblVaccinationKind = New System.Windows.Forms.Label()
        Me.lstboxInterval = New System.Windows.Forms.ListBox()
        Me.numUpDwnInterval = New System.Windows.Forms.NumericUpDown()
        Me.cmbboxKind = New System.Windows.Forms.ComboBox()
        Me.dtpCompletionDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDueAgain = New System.Windows.Forms.Label()
        Me.lblDateForCompletion = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
        CType(Me.numUpDwnInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 600)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblVaccinationKind
        '
        Me.lblVaccinationKind.AutoSize = True
        Me.lblVaccinationKind.Location = New System.Drawing.Point(435, 183)
        Me.lblVaccinationKind.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVaccinationKind.Name = "lblVaccinationKind"
        Me.lblVaccinationKind.Size = New System.Drawing.Size(118, 17)
        Me.lblVaccinationKind.TabIndex = 97
        Me.lblVaccinationKind.Text = "Vaccination Kind*"
        '
        'lstboxInterval
        '
        Me.lstboxInterval.FormattingEnabled = True
        Me.lstboxInterval.ItemHeight = 16
        Me.lstboxInterval.Items.AddRange(New Object() {"Days", "Weeks", "Months", "Years"})
        Me.lstboxInterval.Location = New System.Drawing.Point(666, 334)
        Me.lstboxInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.lstboxInterval.Name = "lstboxInterval"
        Me.lstboxInterval.Size = New System.Drawing.Size(71, 68)
        Me.lstboxInterval.TabIndex = 4
        '
        'numUpDwnInterval
        '
        Me.numUpDwnInterval.Location = New System.Drawing.Point(583, 334)
        Me.numUpDwnInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.numUpDwnInterval.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numUpDwnInterval.Name = "numUpDwnInterval"
        Me.numUpDwnInterval.Size = New System.Drawing.Size(64, 22)
        Me.numUpDwnInterval.TabIndex = 94
        '
        'cmbboxKind
        '
        Me.cmbboxKind.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbboxKind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbboxKind.FormattingEnabled = True
        Me.cmbboxKind.Location = New System.Drawing.Point(566, 177)
        Me.cmbboxKind.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbboxKind.Name = "cmbboxKind"
        Me.cmbboxKind.Size = New System.Drawing.Size(232, 24)
        Me.cmbboxKind.TabIndex = 1
        '
        'dtpCompletionDate
        '
        Me.dtpCompletionDate.Location = New System.Drawing.Point(566, 244)
        Me.dtpCompletionDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpCompletionDate.Name = "dtpCompletionDate"
        Me.dtpCompletionDate.Size = New System.Drawing.Size(265, 22)
        Me.dtpCompletionDate.TabIndex = 2
        '
        'lblDueAgain
        '
        Me.lblDueAgain.AutoSize = True
        Me.lblDueAgain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueAgain.Location = New System.Drawing.Point(615, 295)
        Me.lblDueAgain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDueAgain.Name = "lblDueAgain"
        Me.lblDueAgain.Size = New System.Drawing.Size(60, 25)
        Me.lblDueAgain.TabIndex = 93
        Me.lblDueAgain.Text = "Or In"
        '
        'lblDateForCompletion
        '
        Me.lblDateForCompletion.AutoSize = True
        Me.lblDateForCompletion.Location = New System.Drawing.Point(423, 252)
        Me.lblDateForCompletion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateForCompletion.Name = "lblDateForCompletion"
        Me.lblDateForCompletion.Size = New System.Drawing.Size(138, 17)
        Me.lblDateForCompletion.TabIndex = 92
        Me.lblDateForCompletion.Text = "Date for Completion*"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(906, 588)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1124, 588)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1233, 588)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'picboxPhoto
        '
        Me.picboxPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picboxPhoto.Location = New System.Drawing.Point(1143, 7)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 11
        Me.picboxPhoto.TabStop = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1015, 588)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 145
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1SingleVaccReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblVaccinationKind)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lstboxInterval)
        Me.Controls.Add(Me.numUpDwnInterval)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.cmbboxKind)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.dtpCompletionDate)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblDueAgain)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblDateForCompletion)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1SingleVaccReminder"
        Me.Text = "Frm1SingleVaccReminder"
        CType(Me.numUpDwnInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblObjectIdentification As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents picboxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents numUpDwnInterval As NumericUpDown
    Friend WithEvents cmbboxKind As ComboBox
    Friend WithEvents lstboxInterval As ListBox
    Friend WithEvents lblDateForCompletion As Label
    Friend WithEvents lblDueAgain As Label
    Friend WithEvents dtpCompletionDate As DateTimePicker
    Friend WithEvents lblVaccinationKind As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
