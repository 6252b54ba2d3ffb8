<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1DonationQuery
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
        Me.lblBeginDate = New System.Windows.Forms.Label()
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbElectronic = New System.Windows.Forms.RadioButton()
        Me.rbInKind = New System.Windows.Forms.RadioButton()
        Me.rbAmount = New System.Windows.Forms.RadioButton()
        Me.rbCount = New System.Windows.Forms.RadioButton()
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.DgvDonations = New System.Windows.Forms.DataGridView()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvDonations, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblBeginDate
        '
        Me.lblBeginDate.AutoSize = True
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.Location = New System.Drawing.Point(16, 63)
        Me.lblBeginDate.Text = "Begin Date"
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBeginDate.Name = "dtpBeginDate"
        Me.dtpBeginDate.Location = New System.Drawing.Point(110, 60)
        Me.dtpBeginDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpBeginDate.TabIndex = 1
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Location = New System.Drawing.Point(280, 63)
        Me.lblEndDate.Text = "End Date"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Location = New System.Drawing.Point(360, 60)
        Me.dtpEndDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpEndDate.TabIndex = 2
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.UseVisualStyleBackColor = True
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Location = New System.Drawing.Point(16, 95)
        Me.rbAll.Text = "All Donations"
        '
        'rbElectronic
        '
        Me.rbElectronic.AutoSize = True
        Me.rbElectronic.UseVisualStyleBackColor = True
        Me.rbElectronic.Name = "rbElectronic"
        Me.rbElectronic.Location = New System.Drawing.Point(216, 95)
        Me.rbElectronic.Text = "Electronic"
        '
        'rbInKind
        '
        Me.rbInKind.AutoSize = True
        Me.rbInKind.UseVisualStyleBackColor = True
        Me.rbInKind.Name = "rbInKind"
        Me.rbInKind.Location = New System.Drawing.Point(416, 95)
        Me.rbInKind.Text = "In Kind"
        '
        'rbAmount
        '
        Me.rbAmount.AutoSize = True
        Me.rbAmount.UseVisualStyleBackColor = True
        Me.rbAmount.Name = "rbAmount"
        Me.rbAmount.Location = New System.Drawing.Point(616, 95)
        Me.rbAmount.Text = "Top Donors by Amount"
        '
        'rbCount
        '
        Me.rbCount.AutoSize = True
        Me.rbCount.UseVisualStyleBackColor = True
        Me.rbCount.Name = "rbCount"
        Me.rbCount.Location = New System.Drawing.Point(816, 95)
        Me.rbCount.Text = "Top Donors by Count"
        '
        'BtnGo
        '
        Me.BtnGo.UseVisualStyleBackColor = True
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Location = New System.Drawing.Point(1020, 85)
        Me.BtnGo.Size = New System.Drawing.Size(100, 38)
        Me.BtnGo.TabIndex = 3
        Me.BtnGo.Text = "Go"
        '
        'DgvDonations
        '
        Me.DgvDonations.AllowUserToAddRows = False
        Me.DgvDonations.AllowUserToDeleteRows = False
        Me.DgvDonations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDonations.RowHeadersWidth = 51
        Me.DgvDonations.ReadOnly = True
        Me.DgvDonations.Name = "DgvDonations"
        Me.DgvDonations.Location = New System.Drawing.Point(16, 135)
        Me.DgvDonations.Size = New System.Drawing.Size(1200, 375)
        Me.DgvDonations.TabIndex = 4
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Location = New System.Drawing.Point(16, 520)
        Me.lblResults.Text = ""
        '
        'BtnEdit
        '
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Location = New System.Drawing.Point(800, 540)
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 5
        Me.BtnEdit.Text = "Edit"
        '
        'BtnHistory
        '
        Me.BtnHistory.UseVisualStyleBackColor = True
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Location = New System.Drawing.Point(908, 540)
        Me.BtnHistory.Size = New System.Drawing.Size(100, 38)
        Me.BtnHistory.TabIndex = 6
        Me.BtnHistory.Text = "History"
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
        'Frm1DonationQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblBeginDate)
        Me.Controls.Add(Me.dtpBeginDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.rbElectronic)
        Me.Controls.Add(Me.rbInKind)
        Me.Controls.Add(Me.rbAmount)
        Me.Controls.Add(Me.rbCount)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.DgvDonations)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1DonationQuery"
        Me.Text = "Frm1DonationQuery"
        CType(Me.DgvDonations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblBeginDate As Label
    Friend WithEvents dtpBeginDate As DateTimePicker
    Friend WithEvents lblEndDate As Label
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rbElectronic As RadioButton
    Friend WithEvents rbInKind As RadioButton
    Friend WithEvents rbAmount As RadioButton
    Friend WithEvents rbCount As RadioButton
    Friend WithEvents BtnGo As Button
    Friend WithEvents DgvDonations As DataGridView
    Friend WithEvents lblResults As Label
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnHistory As Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
