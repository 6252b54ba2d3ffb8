<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1GroupMember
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1GroupMember))
    Me.lblTitle = New System.Windows.Forms.Label()
    Me.lblObjectIdentification = New System.Windows.Forms.Label()
    Me.lblMessage = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.lblActiveInactive = New System.Windows.Forms.Label()
    Me.TxtboxNotes = New System.Windows.Forms.TextBox()
    Me.dtpActionDate = New System.Windows.Forms.DateTimePicker()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TxtboxPositionInGroup = New System.Windows.Forms.TextBox()
    Me.lblGroupName = New System.Windows.Forms.Label()
    Me.BtnHelp = New System.Windows.Forms.Button()
    Me.BtnSave = New System.Windows.Forms.Button()
    Me.BtnClose = New System.Windows.Forms.Button()
    Me.picboxPhoto = New System.Windows.Forms.PictureBox()
    Me.BtnDelete = New System.Windows.Forms.Button()
    CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout
    '
    'lblTitle
    '
    Me.lblTitle.AutoSize = true
    Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblTitle.Location = New System.Drawing.Point(651, 11)
    Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(76, 25)
    Me.lblTitle.TabIndex = 10
    Me.lblTitle.Text = "lblTitle"
    '
    'lblObjectIdentification
    '
    Me.lblObjectIdentification.AutoSize = true
    Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
    Me.lblObjectIdentification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblObjectIdentification.Name = "lblObjectIdentification"
    Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
    Me.lblObjectIdentification.TabIndex = 144
    Me.lblObjectIdentification.Text = "object identification"
    '
    'lblMessage
    '
    Me.lblMessage.AutoSize = true
    Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblMessage.Location = New System.Drawing.Point(16, 596)
    Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblMessage.Name = "lblMessage"
    Me.lblMessage.Size = New System.Drawing.Size(122, 25)
    Me.lblMessage.TabIndex = 56
    Me.lblMessage.Text = "lblMessage"
    '
    'Label3
    '
    Me.Label3.AutoSize = true
    Me.Label3.Location = New System.Drawing.Point(318, 277)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(45, 17)
    Me.Label3.TabIndex = 143
    Me.Label3.Text = "Notes"
    '
    'lblActiveInactive
    '
    Me.lblActiveInactive.AutoSize = true
    Me.lblActiveInactive.Location = New System.Drawing.Point(225, 210)
    Me.lblActiveInactive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblActiveInactive.Name = "lblActiveInactive"
    Me.lblActiveInactive.Size = New System.Drawing.Size(144, 17)
    Me.lblActiveInactive.TabIndex = 142
    Me.lblActiveInactive.Text = "Date Active In Group*"
    '
    'TxtboxNotes
    '
    Me.TxtboxNotes.Location = New System.Drawing.Point(384, 273)
    Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
    Me.TxtboxNotes.Multiline = true
    Me.TxtboxNotes.Name = "TxtboxNotes"
    Me.TxtboxNotes.Size = New System.Drawing.Size(641, 239)
    Me.TxtboxNotes.TabIndex = 139
    '
    'dtpActionDate
    '
    Me.dtpActionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpActionDate.Location = New System.Drawing.Point(384, 205)
    Me.dtpActionDate.Margin = New System.Windows.Forms.Padding(4)
    Me.dtpActionDate.Name = "dtpActionDate"
    Me.dtpActionDate.Size = New System.Drawing.Size(119, 22)
    Me.dtpActionDate.TabIndex = 138
    '
    'Label1
    '
    Me.Label1.AutoSize = true
    Me.Label1.Location = New System.Drawing.Point(184, 162)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(181, 17)
    Me.Label1.TabIndex = 141
    Me.Label1.Text = "Title within the group, if any"
    '
    'TxtboxPositionInGroup
    '
    Me.TxtboxPositionInGroup.Location = New System.Drawing.Point(384, 157)
    Me.TxtboxPositionInGroup.Margin = New System.Windows.Forms.Padding(4)
    Me.TxtboxPositionInGroup.Name = "TxtboxPositionInGroup"
    Me.TxtboxPositionInGroup.Size = New System.Drawing.Size(364, 22)
    Me.TxtboxPositionInGroup.TabIndex = 137
    '
    'lblGroupName
    '
    Me.lblGroupName.AutoSize = true
    Me.lblGroupName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblGroupName.Location = New System.Drawing.Point(631, 47)
    Me.lblGroupName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblGroupName.Name = "lblGroupName"
    Me.lblGroupName.Size = New System.Drawing.Size(116, 25)
    Me.lblGroupName.TabIndex = 140
    Me.lblGroupName.Text = "group name"
    Me.lblGroupName.UseMnemonic = false
    '
    'BtnHelp
    '
    Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"),System.Drawing.Image)
    Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.BtnHelp.Location = New System.Drawing.Point(845, 585)
    Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
    Me.BtnHelp.Name = "BtnHelp"
    Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
    Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
    Me.BtnHelp.TabIndex = 23
    Me.BtnHelp.Text = "Help"
    Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BtnHelp.UseVisualStyleBackColor = true
    '
    'BtnSave
    '
    Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"),System.Drawing.Image)
    Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.BtnSave.Location = New System.Drawing.Point(1065, 585)
    Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
    Me.BtnSave.Name = "BtnSave"
    Me.BtnSave.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
    Me.BtnSave.Size = New System.Drawing.Size(100, 38)
    Me.BtnSave.TabIndex = 17
    Me.BtnSave.Text = "Save"
    Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BtnSave.UseVisualStyleBackColor = true
    '
    'BtnClose
    '
    Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"),System.Drawing.Image)
    Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.BtnClose.Location = New System.Drawing.Point(1175, 585)
    Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
    Me.BtnClose.Name = "BtnClose"
    Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
    Me.BtnClose.Size = New System.Drawing.Size(100, 38)
    Me.BtnClose.TabIndex = 20
    Me.BtnClose.Text = "Close"
    Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BtnClose.UseVisualStyleBackColor = true
    '
    'picboxPhoto
    '
    Me.picboxPhoto.BackColor = System.Drawing.Color.Transparent
    Me.picboxPhoto.ErrorImage = Nothing
    Me.picboxPhoto.Location = New System.Drawing.Point(1080, 6)
    Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
    Me.picboxPhoto.Name = "picboxPhoto"
    Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
    Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
    Me.picboxPhoto.TabIndex = 145
    Me.picboxPhoto.TabStop = false
    '
    'BtnDelete
    '
    Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"),System.Drawing.Image)
    Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.BtnDelete.Location = New System.Drawing.Point(955, 585)
    Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
    Me.BtnDelete.Name = "BtnDelete"
    Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
    Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
    Me.BtnDelete.TabIndex = 146
    Me.BtnDelete.Text = "Delete"
    Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BtnDelete.UseVisualStyleBackColor = true
    '
    'Frm1GroupMember
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1288, 630)
    Me.Controls.Add(Me.BtnDelete)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.BtnHelp)
    Me.Controls.Add(Me.lblActiveInactive)
    Me.Controls.Add(Me.picboxPhoto)
    Me.Controls.Add(Me.TxtboxNotes)
    Me.Controls.Add(Me.dtpActionDate)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblMessage)
    Me.Controls.Add(Me.TxtboxPositionInGroup)
    Me.Controls.Add(Me.lblObjectIdentification)
    Me.Controls.Add(Me.BtnSave)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.BtnClose)
    Me.Controls.Add(Me.lblGroupName)
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.Name = "Frm1GroupMember"
    Me.Text = "Frm1GroupMember"
    CType(Me.picboxPhoto,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents lblActiveInactive As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents dtpActionDate As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtboxPositionInGroup As TextBox
    Friend WithEvents lblGroupName As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
