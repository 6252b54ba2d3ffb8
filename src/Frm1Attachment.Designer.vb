<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Attachment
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.grpboxType = New System.Windows.Forms.GroupBox()
        Me.rbPhoto = New System.Windows.Forms.RadioButton()
        Me.rbDocument = New System.Windows.Forms.RadioButton()
        Me.rbVideo = New System.Windows.Forms.RadioButton()
        Me.rbTextual = New System.Windows.Forms.RadioButton()
        Me.lblTitleOfArtifact = New System.Windows.Forms.Label()
        Me.TxtboxTitle = New System.Windows.Forms.TextBox()
        Me.lblPublicityRank = New System.Windows.Forms.Label()
        Me.numupdPublicityRank = New System.Windows.Forms.NumericUpDown()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.TxtboxFileName = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.numupdPublicityRank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxType.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(500, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(13, 590)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "lblMessage"
        '
        'grpboxType
        '
        Me.grpboxType.Location = New System.Drawing.Point(300, 70)
        Me.grpboxType.Name = "grpboxType"
        Me.grpboxType.Size = New System.Drawing.Size(420, 60)
        Me.grpboxType.TabIndex = 3
        Me.grpboxType.Text = "Type*"
        '
        'rbPhoto
        '
        Me.rbPhoto.AutoSize = True
        Me.rbPhoto.Location = New System.Drawing.Point(15, 25)
        Me.rbPhoto.Name = "rbPhoto"
        Me.rbPhoto.Size = New System.Drawing.Size(70, 21)
        Me.rbPhoto.TabIndex = 4
        Me.rbPhoto.Text = "Photo"
        Me.rbPhoto.UseVisualStyleBackColor = True
        '
        'rbDocument
        '
        Me.rbDocument.AutoSize = True
        Me.rbDocument.Location = New System.Drawing.Point(110, 25)
        Me.rbDocument.Name = "rbDocument"
        Me.rbDocument.Size = New System.Drawing.Size(90, 21)
        Me.rbDocument.TabIndex = 5
        Me.rbDocument.Text = "Document"
        Me.rbDocument.UseVisualStyleBackColor = True
        '
        'rbVideo
        '
        Me.rbVideo.AutoSize = True
        Me.rbVideo.Location = New System.Drawing.Point(220, 25)
        Me.rbVideo.Name = "rbVideo"
        Me.rbVideo.Size = New System.Drawing.Size(70, 21)
        Me.rbVideo.TabIndex = 6
        Me.rbVideo.Text = "Video"
        Me.rbVideo.UseVisualStyleBackColor = True
        '
        'rbTextual
        '
        Me.rbTextual.AutoSize = True
        Me.rbTextual.Location = New System.Drawing.Point(310, 25)
        Me.rbTextual.Name = "rbTextual"
        Me.rbTextual.Size = New System.Drawing.Size(80, 21)
        Me.rbTextual.TabIndex = 7
        Me.rbTextual.Text = "Textual"
        Me.rbTextual.UseVisualStyleBackColor = True
        '
        'lblTitleOfArtifact
        '
        Me.lblTitleOfArtifact.AutoSize = True
        Me.lblTitleOfArtifact.Location = New System.Drawing.Point(300, 153)
        Me.lblTitleOfArtifact.Name = "lblTitleOfArtifact"
        Me.lblTitleOfArtifact.Size = New System.Drawing.Size(100, 17)
        Me.lblTitleOfArtifact.TabIndex = 8
        Me.lblTitleOfArtifact.Text = "Title*"
        '
        'TxtboxTitle
        '
        Me.TxtboxTitle.Location = New System.Drawing.Point(420, 150)
        Me.TxtboxTitle.Name = "TxtboxTitle"
        Me.TxtboxTitle.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxTitle.TabIndex = 9
        '
        'lblPublicityRank
        '
        Me.lblPublicityRank.AutoSize = True
        Me.lblPublicityRank.Location = New System.Drawing.Point(300, 187)
        Me.lblPublicityRank.Name = "lblPublicityRank"
        Me.lblPublicityRank.Size = New System.Drawing.Size(110, 17)
        Me.lblPublicityRank.TabIndex = 10
        Me.lblPublicityRank.Text = "Publicity Rank"
        '
        'numupdPublicityRank
        '
        Me.numupdPublicityRank.Location = New System.Drawing.Point(420, 184)
        Me.numupdPublicityRank.Name = "numupdPublicityRank"
        Me.numupdPublicityRank.Size = New System.Drawing.Size(80, 22)
        Me.numupdPublicityRank.TabIndex = 11
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Location = New System.Drawing.Point(300, 221)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(100, 17)
        Me.lblFile.TabIndex = 12
        Me.lblFile.Text = "File"
        '
        'TxtboxFileName
        '
        Me.TxtboxFileName.Location = New System.Drawing.Point(420, 218)
        Me.TxtboxFileName.Name = "TxtboxFileName"
        Me.TxtboxFileName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxFileName.TabIndex = 13
        Me.TxtboxFileName.ReadOnly = True
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(730, 216)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(100, 26)
        Me.BtnBrowse.TabIndex = 14
        Me.BtnBrowse.Text = "Browse..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(300, 255)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(100, 17)
        Me.lblNotes.TabIndex = 15
        Me.lblNotes.Text = "Notes*"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(420, 252)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 100)
        Me.TxtboxNotes.TabIndex = 16
        Me.TxtboxNotes.Multiline = True
        '
        'OpenFileDialog1
        '
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(915, 583)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 18
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Attachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.grpboxType.Controls.Add(Me.rbPhoto)
        Me.grpboxType.Controls.Add(Me.rbDocument)
        Me.grpboxType.Controls.Add(Me.rbVideo)
        Me.grpboxType.Controls.Add(Me.rbTextual)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.grpboxType)
        Me.Controls.Add(Me.lblTitleOfArtifact)
        Me.Controls.Add(Me.TxtboxTitle)
        Me.Controls.Add(Me.lblPublicityRank)
        Me.Controls.Add(Me.numupdPublicityRank)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.TxtboxFileName)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Attachment"
        Me.Text = "Frm1Attachment"
        CType(Me.numupdPublicityRank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxType.ResumeLayout(False)
        Me.grpboxType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents grpboxType As GroupBox
    Friend WithEvents rbPhoto As RadioButton
    Friend WithEvents rbDocument As RadioButton
    Friend WithEvents rbVideo As RadioButton
    Friend WithEvents rbTextual As RadioButton
    Friend WithEvents lblTitleOfArtifact As Label
    Friend WithEvents TxtboxTitle As TextBox
    Friend WithEvents lblPublicityRank As Label
    Friend WithEvents numupdPublicityRank As NumericUpDown
    Friend WithEvents lblFile As Label
    Friend WithEvents TxtboxFileName As TextBox
    Friend WithEvents BtnBrowse As Button
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
