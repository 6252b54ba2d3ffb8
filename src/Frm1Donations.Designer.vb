<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Donations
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
        Me.dgvDonations = New System.Windows.Forms.DataGridView()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.lblCountOfDonations = New System.Windows.Forms.Label()
        Me.lblDonationCount = New System.Windows.Forms.Label()
        Me.lblTotalOfDonations = New System.Windows.Forms.Label()
        Me.lblDonationTotal = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvDonations, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'dgvDonations
        '
        Me.dgvDonations.AllowUserToAddRows = False
        Me.dgvDonations.AllowUserToDeleteRows = False
        Me.dgvDonations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDonations.RowHeadersWidth = 51
        Me.dgvDonations.ReadOnly = True
        Me.dgvDonations.Name = "dgvDonations"
        Me.dgvDonations.Location = New System.Drawing.Point(16, 100)
        Me.dgvDonations.Size = New System.Drawing.Size(1200, 410)
        Me.dgvDonations.TabIndex = 1
        '
        'BtnAddNew
        '
        Me.BtnAddNew.UseVisualStyleBackColor = True
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Location = New System.Drawing.Point(16, 520)
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 38)
        Me.BtnAddNew.TabIndex = 2
        Me.BtnAddNew.Text = "Add New"
        '
        'BtnEdit
        '
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Location = New System.Drawing.Point(124, 520)
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "Edit"
        '
        'BtnDelete
        '
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Location = New System.Drawing.Point(232, 520)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "Delete"
        '
        'lblCountOfDonations
        '
        Me.lblCountOfDonations.AutoSize = True
        Me.lblCountOfDonations.Name = "lblCountOfDonations"
        Me.lblCountOfDonations.Location = New System.Drawing.Point(600, 528)
        Me.lblCountOfDonations.Text = "No of Donations:"
        '
        'lblDonationCount
        '
        Me.lblDonationCount.AutoSize = True
        Me.lblDonationCount.Name = "lblDonationCount"
        Me.lblDonationCount.Location = New System.Drawing.Point(760, 528)
        Me.lblDonationCount.Text = "donation count"
        '
        'lblTotalOfDonations
        '
        Me.lblTotalOfDonations.AutoSize = True
        Me.lblTotalOfDonations.Name = "lblTotalOfDonations"
        Me.lblTotalOfDonations.Location = New System.Drawing.Point(600, 553)
        Me.lblTotalOfDonations.Text = "Total of Donations:"
        '
        'lblDonationTotal
        '
        Me.lblDonationTotal.AutoSize = True
        Me.lblDonationTotal.Name = "lblDonationTotal"
        Me.lblDonationTotal.Location = New System.Drawing.Point(760, 553)
        Me.lblDonationTotal.Text = "donation total"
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
        'Frm1Donations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dgvDonations)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblCountOfDonations)
        Me.Controls.Add(Me.lblDonationCount)
        Me.Controls.Add(Me.lblTotalOfDonations)
        Me.Controls.Add(Me.lblDonationTotal)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Donations"
        Me.Text = "Frm1Donations"
        CType(Me.dgvDonations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents dgvDonations As DataGridView
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents lblCountOfDonations As Label
    Friend WithEvents lblDonationCount As Label
    Friend WithEvents lblTotalOfDonations As Label
    Friend WithEvents lblDonationTotal As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
