<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1HealthQuery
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
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbSOAP = New System.Windows.Forms.RadioButton()
        Me.rbPrescription = New System.Windows.Forms.RadioButton()
        Me.rbVaccination = New System.Windows.Forms.RadioButton()
        Me.rbProcedure = New System.Windows.Forms.RadioButton()
        Me.rbNote = New System.Windows.Forms.RadioButton()
        Me.lblBeginDate = New System.Windows.Forms.Label()
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAnimalTypes = New System.Windows.Forms.Label()
        Me.CmbboxAnimalTypes = New System.Windows.Forms.ComboBox()
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.dgvHealthRecords = New System.Windows.Forms.DataGridView()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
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
        'rbAll
        '
        Me.rbAll.Location = New System.Drawing.Point(20, 100)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(54, 21)
        Me.rbAll.TabIndex = 1
        Me.rbAll.Text = "All"
        Me.rbAll.AutoSize = True
        '
        'rbSOAP
        '
        Me.rbSOAP.Location = New System.Drawing.Point(100, 100)
        Me.rbSOAP.Name = "rbSOAP"
        Me.rbSOAP.Size = New System.Drawing.Size(70, 21)
        Me.rbSOAP.TabIndex = 2
        Me.rbSOAP.Text = "SOAPs"
        Me.rbSOAP.AutoSize = True
        '
        'rbPrescription
        '
        Me.rbPrescription.Location = New System.Drawing.Point(200, 100)
        Me.rbPrescription.Name = "rbPrescription"
        Me.rbPrescription.Size = New System.Drawing.Size(134, 21)
        Me.rbPrescription.TabIndex = 3
        Me.rbPrescription.Text = "Prescriptions"
        Me.rbPrescription.AutoSize = True
        '
        'rbVaccination
        '
        Me.rbVaccination.Location = New System.Drawing.Point(350, 100)
        Me.rbVaccination.Name = "rbVaccination"
        Me.rbVaccination.Size = New System.Drawing.Size(126, 21)
        Me.rbVaccination.TabIndex = 4
        Me.rbVaccination.Text = "Vaccinations"
        Me.rbVaccination.AutoSize = True
        '
        'rbProcedure
        '
        Me.rbProcedure.Location = New System.Drawing.Point(500, 100)
        Me.rbProcedure.Name = "rbProcedure"
        Me.rbProcedure.Size = New System.Drawing.Size(110, 21)
        Me.rbProcedure.TabIndex = 5
        Me.rbProcedure.Text = "Procedures"
        Me.rbProcedure.AutoSize = True
        '
        'rbNote
        '
        Me.rbNote.Location = New System.Drawing.Point(640, 100)
        Me.rbNote.Name = "rbNote"
        Me.rbNote.Size = New System.Drawing.Size(70, 21)
        Me.rbNote.TabIndex = 6
        Me.rbNote.Text = "Notes"
        Me.rbNote.AutoSize = True
        '
        'lblBeginDate
        '
        Me.lblBeginDate.Location = New System.Drawing.Point(20, 140)
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.Size = New System.Drawing.Size(80, 17)
        Me.lblBeginDate.TabIndex = 7
        Me.lblBeginDate.Text = "Begin Date"
        Me.lblBeginDate.AutoSize = True
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Location = New System.Drawing.Point(110, 136)
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpBeginDate.TabIndex = 8
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(260, 140)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(64, 17)
        Me.lblEndDate.TabIndex = 9
        Me.lblEndDate.Text = "End Date"
        Me.lblEndDate.AutoSize = True
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(340, 136)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpEndDate.TabIndex = 10
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblAnimalTypes
        '
        Me.lblAnimalTypes.Location = New System.Drawing.Point(490, 140)
        Me.lblAnimalTypes.Name = "lblAnimalTypes"
        Me.lblAnimalTypes.Size = New System.Drawing.Size(56, 17)
        Me.lblAnimalTypes.TabIndex = 11
        Me.lblAnimalTypes.Text = "Animals"
        Me.lblAnimalTypes.AutoSize = True
        '
        'CmbboxAnimalTypes
        '
        Me.CmbboxAnimalTypes.Location = New System.Drawing.Point(560, 136)
        Me.CmbboxAnimalTypes.Name = "CmbboxAnimalTypes"
        Me.CmbboxAnimalTypes.Size = New System.Drawing.Size(160, 24)
        Me.CmbboxAnimalTypes.TabIndex = 12
        Me.CmbboxAnimalTypes.Items.AddRange(New Object() {"All"})
        Me.CmbboxAnimalTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnGo
        '
        Me.BtnGo.Location = New System.Drawing.Point(740, 132)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(60, 30)
        Me.BtnGo.TabIndex = 13
        Me.BtnGo.Text = "Go"
        Me.BtnGo.UseVisualStyleBackColor = True
        '
        'dgvHealthRecords
        '
        Me.dgvHealthRecords.Location = New System.Drawing.Point(20, 175)
        Me.dgvHealthRecords.Name = "dgvHealthRecords"
        Me.dgvHealthRecords.Size = New System.Drawing.Size(1300, 385)
        Me.dgvHealthRecords.TabIndex = 14
        Me.dgvHealthRecords.AllowUserToAddRows = False
        Me.dgvHealthRecords.AllowUserToDeleteRows = False
        Me.dgvHealthRecords.ReadOnly = True
        Me.dgvHealthRecords.MultiSelect = False
        Me.dgvHealthRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHealthRecords.RowHeadersWidth = 30
        '
        'lblResults
        '
        Me.lblResults.Location = New System.Drawing.Point(20, 565)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(40, 17)
        Me.lblResults.TabIndex = 15
        Me.lblResults.Text = ""
        Me.lblResults.AutoSize = True
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 16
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
        Me.BtnHelp.TabIndex = 17
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(1124, 582)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 18
        Me.BtnEdit.Text = "Open"
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1234, 582)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 19
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1HealthQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.rbSOAP)
        Me.Controls.Add(Me.rbPrescription)
        Me.Controls.Add(Me.rbVaccination)
        Me.Controls.Add(Me.rbProcedure)
        Me.Controls.Add(Me.rbNote)
        Me.Controls.Add(Me.lblBeginDate)
        Me.Controls.Add(Me.dtpBeginDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.lblAnimalTypes)
        Me.Controls.Add(Me.CmbboxAnimalTypes)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.dgvHealthRecords)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1HealthQuery"
        Me.Text = "Frm1HealthQuery"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rbSOAP As RadioButton
    Friend WithEvents rbPrescription As RadioButton
    Friend WithEvents rbVaccination As RadioButton
    Friend WithEvents rbProcedure As RadioButton
    Friend WithEvents rbNote As RadioButton
    Friend WithEvents lblBeginDate As Label
    Friend WithEvents dtpBeginDate As DateTimePicker
    Friend WithEvents lblEndDate As Label
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents lblAnimalTypes As Label
    Friend WithEvents CmbboxAnimalTypes As ComboBox
    Friend WithEvents BtnGo As Button
    Friend WithEvents dgvHealthRecords As DataGridView
    Friend WithEvents lblResults As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnClose As Button
End Class
