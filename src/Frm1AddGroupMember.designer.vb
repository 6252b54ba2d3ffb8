<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1AddGroupMember
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AddGroupMember))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblActiveInactive = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.dtpActionDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxPositionInGroup = New System.Windows.Forms.TextBox()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 656)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.BtnEdit)
        Me.pnCenterContent.Controls.Add(Me.Label3)
        Me.pnCenterContent.Controls.Add(Me.lblActiveInactive)
        Me.pnCenterContent.Controls.Add(Me.TxtboxNotes)
        Me.pnCenterContent.Controls.Add(Me.dtpActionDate)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Controls.Add(Me.TxtboxPositionInGroup)
        Me.pnCenterContent.Controls.Add(Me.BtnAddNew)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.DgvPeople)
        Me.pnCenterContent.Controls.Add(Me.TxtboxLastName)
        Me.pnCenterContent.Controls.Add(Me.lblAnimalName)
        Me.pnCenterContent.Location = New System.Drawing.Point(56, 106)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1189, 511)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1099, 8)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 269
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(308, 389)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 268
        Me.Label3.Text = "Notes"
        '
        'lblActiveInactive
        '
        Me.lblActiveInactive.AutoSize = True
        Me.lblActiveInactive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActiveInactive.Location = New System.Drawing.Point(215, 334)
        Me.lblActiveInactive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActiveInactive.Name = "lblActiveInactive"
        Me.lblActiveInactive.Size = New System.Drawing.Size(144, 17)
        Me.lblActiveInactive.TabIndex = 267
        Me.lblActiveInactive.Text = "Date Active In Group*"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(373, 385)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(641, 91)
        Me.TxtboxNotes.TabIndex = 265
        '
        'dtpActionDate
        '
        Me.dtpActionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpActionDate.Location = New System.Drawing.Point(373, 329)
        Me.dtpActionDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpActionDate.Name = "dtpActionDate"
        Me.dtpActionDate.Size = New System.Drawing.Size(119, 22)
        Me.dtpActionDate.TabIndex = 264
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(173, 286)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 17)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Title within the group, if any"
        '
        'TxtboxPositionInGroup
        '
        Me.TxtboxPositionInGroup.Location = New System.Drawing.Point(373, 281)
        Me.TxtboxPositionInGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPositionInGroup.Name = "TxtboxPositionInGroup"
        Me.TxtboxPositionInGroup.Size = New System.Drawing.Size(364, 22)
        Me.TxtboxPositionInGroup.TabIndex = 263
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(1051, 8)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 262
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New PCO")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(289, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(502, 20)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Select the PCO you would like to add to this group and click Save*"
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.AllowUserToOrderColumns = True
        Me.DgvPeople.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(20, 50)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.MultiSelect = False
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(1119, 197)
        Me.DgvPeople.TabIndex = 137
        Me.DgvPeople.TabStop = False
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(120, 21)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(117, 22)
        Me.TxtboxLastName.TabIndex = 135
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnimalName.Location = New System.Drawing.Point(25, 25)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(80, 18)
        Me.lblAnimalName.TabIndex = 136
        Me.lblAnimalName.Text = "Last Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(961, 643)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 146
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1069, 643)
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
        Me.BtnClose.Location = New System.Drawing.Point(1181, 643)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1AddGroupMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1294, 687)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AddGroupMember"
        Me.Text = "Frm1AddGroupMember"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblActiveInactive As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents dtpActionDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtboxPositionInGroup As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
