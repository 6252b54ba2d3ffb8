<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Backup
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
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.lblDatabaseValue = New System.Windows.Forms.Label()
        Me.lblBackupPath = New System.Windows.Forms.Label()
        Me.TxtboxBackupPath = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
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
        'lblDatabase
        '
        Me.lblDatabase.AutoSize = True
        Me.lblDatabase.Location = New System.Drawing.Point(300, 120)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Text = "Database"
        '
        'lblDatabaseValue
        '
        Me.lblDatabaseValue.AutoSize = True
        Me.lblDatabaseValue.Location = New System.Drawing.Point(480, 120)
        Me.lblDatabaseValue.Name = "lblDatabaseValue"
        Me.lblDatabaseValue.Text = ""
        '
        'lblBackupPath
        '
        Me.lblBackupPath.AutoSize = True
        Me.lblBackupPath.Location = New System.Drawing.Point(300, 170)
        Me.lblBackupPath.Name = "lblBackupPath"
        Me.lblBackupPath.Text = "Backup destination"
        '
        'TxtboxBackupPath
        '
        Me.TxtboxBackupPath.Location = New System.Drawing.Point(480, 167)
        Me.TxtboxBackupPath.Name = "TxtboxBackupPath"
        Me.TxtboxBackupPath.Size = New System.Drawing.Size(400, 22)
        Me.TxtboxBackupPath.TabIndex = 4
        Me.TxtboxBackupPath.Text = ""
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(890, 163)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(100, 30)
        Me.BtnBrowse.TabIndex = 5
        Me.BtnBrowse.Text = "Browse"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 220)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(480, 217)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(400, 80)
        Me.TxtboxNotes.TabIndex = 7
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "Back Up"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 9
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
        'Frm1Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.lblDatabaseValue)
        Me.Controls.Add(Me.lblBackupPath)
        Me.Controls.Add(Me.TxtboxBackupPath)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1Backup"
        Me.Text = "Frm1Backup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDatabase As Label
    Friend WithEvents lblDatabaseValue As Label
    Friend WithEvents lblBackupPath As Label
    Friend WithEvents TxtboxBackupPath As TextBox
    Friend WithEvents BtnBrowse As Button
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblMessage As Label
End Class
