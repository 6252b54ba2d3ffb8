<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1ThankYous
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
        Me.chkboxAllSent = New System.Windows.Forms.CheckBox()
        Me.lblThankYouDate = New System.Windows.Forms.Label()
        Me.dtpThankYouDate = New System.Windows.Forms.DateTimePicker()
        Me.dgvThankYous = New System.Windows.Forms.DataGridView()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvThankYous, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'chkboxAllSent
        '
        Me.chkboxAllSent.AutoSize = True
        Me.chkboxAllSent.UseVisualStyleBackColor = True
        Me.chkboxAllSent.Name = "chkboxAllSent"
        Me.chkboxAllSent.Location = New System.Drawing.Point(16, 70)
        Me.chkboxAllSent.TabIndex = 1
        Me.chkboxAllSent.Text = "All Sent"
        '
        'lblThankYouDate
        '
        Me.lblThankYouDate.AutoSize = True
        Me.lblThankYouDate.Name = "lblThankYouDate"
        Me.lblThankYouDate.Location = New System.Drawing.Point(200, 72)
        Me.lblThankYouDate.Text = "Thank You Date"
        '
        'dtpThankYouDate
        '
        Me.dtpThankYouDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpThankYouDate.Name = "dtpThankYouDate"
        Me.dtpThankYouDate.Location = New System.Drawing.Point(330, 68)
        Me.dtpThankYouDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpThankYouDate.TabIndex = 2
        '
        'dgvThankYous
        '
        Me.dgvThankYous.AllowUserToAddRows = False
        Me.dgvThankYous.AllowUserToDeleteRows = False
        Me.dgvThankYous.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvThankYous.RowHeadersWidth = 51
        Me.dgvThankYous.Name = "dgvThankYous"
        Me.dgvThankYous.Location = New System.Drawing.Point(16, 100)
        Me.dgvThankYous.Size = New System.Drawing.Size(1200, 460)
        Me.dgvThankYous.TabIndex = 3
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
        'Frm1ThankYous
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkboxAllSent)
        Me.Controls.Add(Me.lblThankYouDate)
        Me.Controls.Add(Me.dtpThankYouDate)
        Me.Controls.Add(Me.dgvThankYous)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1ThankYous"
        Me.Text = "Frm1ThankYous"
        CType(Me.dgvThankYous, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents chkboxAllSent As CheckBox
    Friend WithEvents lblThankYouDate As Label
    Friend WithEvents dtpThankYouDate As DateTimePicker
    Friend WithEvents dgvThankYous As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
