<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1BackupDetail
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
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDateValue = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblUserValue = New System.Windows.Forms.Label()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.lblFolderValue = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblTypeValue = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(560, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "lblTitle"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(300, 120)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Text = "Date"
        '
        'lblDateValue
        '
        Me.lblDateValue.AutoSize = True
        Me.lblDateValue.Location = New System.Drawing.Point(480, 120)
        Me.lblDateValue.Name = "lblDateValue"
        Me.lblDateValue.Text = ""
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(300, 155)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = "User"
        '
        'lblUserValue
        '
        Me.lblUserValue.AutoSize = True
        Me.lblUserValue.Location = New System.Drawing.Point(480, 155)
        Me.lblUserValue.Name = "lblUserValue"
        Me.lblUserValue.Text = ""
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.Location = New System.Drawing.Point(300, 190)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Text = "Folder"
        '
        'lblFolderValue
        '
        Me.lblFolderValue.AutoSize = True
        Me.lblFolderValue.Location = New System.Drawing.Point(480, 190)
        Me.lblFolderValue.Name = "lblFolderValue"
        Me.lblFolderValue.Text = ""
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(300, 225)
        Me.lblType.Name = "lblType"
        Me.lblType.Text = "Type"
        '
        'lblTypeValue
        '
        Me.lblTypeValue.AutoSize = True
        Me.lblTypeValue.Location = New System.Drawing.Point(480, 225)
        Me.lblTypeValue.Name = "lblTypeValue"
        Me.lblTypeValue.Text = ""
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 260)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(480, 257)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 80)
        Me.TxtboxNotes.TabIndex = 10
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "Save"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 12
        Me.BtnClose.Text = "Close"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1BackupDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDateValue)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblUserValue)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.lblFolderValue)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblTypeValue)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1BackupDetail"
        Me.Text = "Frm1BackupDetail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents lblDateValue As Label
    Friend WithEvents lblUser As Label
    Friend WithEvents lblUserValue As Label
    Friend WithEvents lblFolder As Label
    Friend WithEvents lblFolderValue As Label
    Friend WithEvents lblType As Label
    Friend WithEvents lblTypeValue As Label
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblMessage As Label
End Class
