<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1GroupMembers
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1GroupMembers))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnGroupMembershipHistory = New System.Windows.Forms.Button()
        Me.BtnDeactiveGroupMember = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.BtnStatusChange = New System.Windows.Forms.Button()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(10, 600)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1030, 115)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 169
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1089, 232)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(204, 31)
        Me.BtnHistory.TabIndex = 168
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(982, 114)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 167
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit")
        '
        'BtnGroupMembershipHistory
        '
        Me.BtnGroupMembershipHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGroupMembershipHistory.Location = New System.Drawing.Point(1089, 159)
        Me.BtnGroupMembershipHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGroupMembershipHistory.Name = "BtnGroupMembershipHistory"
        Me.BtnGroupMembershipHistory.Size = New System.Drawing.Size(204, 28)
        Me.BtnGroupMembershipHistory.TabIndex = 138
        Me.BtnGroupMembershipHistory.Text = "Membership History"
        Me.BtnGroupMembershipHistory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGroupMembershipHistory.UseVisualStyleBackColor = True
        '
        'BtnDeactiveGroupMember
        '
        Me.BtnDeactiveGroupMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDeactiveGroupMember.Location = New System.Drawing.Point(1089, 197)
        Me.BtnDeactiveGroupMember.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDeactiveGroupMember.Name = "BtnDeactiveGroupMember"
        Me.BtnDeactiveGroupMember.Size = New System.Drawing.Size(204, 28)
        Me.BtnDeactiveGroupMember.TabIndex = 137
        Me.BtnDeactiveGroupMember.Text = "Deactivate Group Member"
        Me.BtnDeactiveGroupMember.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDeactiveGroupMember.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(414, 129)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(112, 20)
        Me.lblStatus.TabIndex = 134
        Me.lblStatus.Text = "set at runtime"
        '
        'BtnStatusChange
        '
        Me.BtnStatusChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStatusChange.Location = New System.Drawing.Point(689, 122)
        Me.BtnStatusChange.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnStatusChange.Name = "BtnStatusChange"
        Me.BtnStatusChange.Size = New System.Drawing.Size(199, 28)
        Me.BtnStatusChange.TabIndex = 133
        Me.BtnStatusChange.Text = "set at runtime"
        Me.BtnStatusChange.UseVisualStyleBackColor = True
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(203, 127)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(129, 22)
        Me.TxtboxLastName.TabIndex = 131
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(110, 130)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(76, 17)
        Me.lblAnimalName.TabIndex = 132
        Me.lblAnimalName.Text = "Last Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.AllowUserToOrderColumns = True
        Me.DgvPeople.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(98, 155)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(972, 405)
        Me.DgvPeople.TabIndex = 127
        Me.DgvPeople.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1126, 587)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1234, 587)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnAddNew
        '
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(934, 115)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 170
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New Note")
        '
        'Frm1GroupMembers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnGroupMembershipHistory)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnDeactiveGroupMember)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.BtnStatusChange)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1GroupMembers"
        Me.Text = "Frm1GroupMembers"
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblStatus As Label
    Friend WithEvents BtnStatusChange As Button
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents BtnGroupMembershipHistory As Button
    Friend WithEvents BtnDeactiveGroupMember As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnDelete As PictureBox
    Friend WithEvents BtnAddNew As PictureBox
End Class
