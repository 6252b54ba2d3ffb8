<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1DeactivateGroup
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
        Me.lblDateInactive = New System.Windows.Forms.Label()
        Me.dtpDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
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
        'lblDateInactive
        '
        Me.lblDateInactive.AutoSize = True
        Me.lblDateInactive.Location = New System.Drawing.Point(400, 150)
        Me.lblDateInactive.Name = "lblDateInactive"
        Me.lblDateInactive.TabIndex = 2
        Me.lblDateInactive.Text = "Date Inactive"
        '
        'dtpDateInactive
        '
        Me.dtpDateInactive.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDateInactive.Location = New System.Drawing.Point(560, 147)
        Me.dtpDateInactive.Name = "dtpDateInactive"
        Me.dtpDateInactive.Size = New System.Drawing.Size(150, 22)
        Me.dtpDateInactive.TabIndex = 3
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(400, 200)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 4
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Location = New System.Drawing.Point(560, 197)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 120)
        Me.TxtboxNotes.TabIndex = 5
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 8
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1DeactivateGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblDateInactive)
        Me.Controls.Add(Me.dtpDateInactive)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1DeactivateGroup"
        Me.Text = "Frm1DeactivateGroup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents lblDateInactive As Label
    Friend WithEvents dtpDateInactive As DateTimePicker
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
