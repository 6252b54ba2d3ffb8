<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Volunteers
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1Volunteers))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.BtnVolunteersToggle = New System.Windows.Forms.Button()
        Me.dgvVolunteers = New System.Windows.Forms.DataGridView()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbboxNav = New System.Windows.Forms.ComboBox()
        Me.PicboxAttachments = New System.Windows.Forms.PictureBox()
        CType(Me.dgvVolunteers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(613, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 581)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(182, 540)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(59, 17)
        Me.lblCount.TabIndex = 241
        Me.lblCount.Text = "lblCount"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnVolunteersToggle
        '
        Me.BtnVolunteersToggle.AutoSize = True
        Me.BtnVolunteersToggle.Location = New System.Drawing.Point(652, 127)
        Me.BtnVolunteersToggle.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnVolunteersToggle.Name = "BtnVolunteersToggle"
        Me.BtnVolunteersToggle.Size = New System.Drawing.Size(228, 33)
        Me.BtnVolunteersToggle.TabIndex = 118
        Me.BtnVolunteersToggle.Text = "View Inactive Volunteers"
        '
        'dgvVolunteers
        '
        Me.dgvVolunteers.AllowUserToAddRows = False
        Me.dgvVolunteers.AllowUserToDeleteRows = False
        Me.dgvVolunteers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVolunteers.Location = New System.Drawing.Point(152, 168)
        Me.dgvVolunteers.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvVolunteers.Name = "dgvVolunteers"
        Me.dgvVolunteers.ReadOnly = True
        Me.dgvVolunteers.RowHeadersWidth = 51
        Me.dgvVolunteers.Size = New System.Drawing.Size(884, 366)
        Me.dgvVolunteers.TabIndex = 116
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(249, 137)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(127, 22)
        Me.TxtboxLastName.TabIndex = 114
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(165, 142)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(76, 17)
        Me.lblAnimalName.TabIndex = 115
        Me.lblAnimalName.Text = "Last Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1047, 568)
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
        Me.BtnClose.Location = New System.Drawing.Point(1155, 568)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(944, 127)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 323
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Volunteer")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1049, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 17)
        Me.Label1.TabIndex = 324
        Me.Label1.Text = "Choose an Action"
        '
        'CmbboxNav
        '
        Me.CmbboxNav.FormattingEnabled = True
        Me.CmbboxNav.Items.AddRange(New Object() {"History*", "Copy Selection**"})
        Me.CmbboxNav.Location = New System.Drawing.Point(1047, 194)
        Me.CmbboxNav.Name = "CmbboxNav"
        Me.CmbboxNav.Size = New System.Drawing.Size(158, 24)
        Me.CmbboxNav.TabIndex = 325
        '
        'PicboxAttachments
        '
        Me.PicboxAttachments.BackgroundImage = CType(resources.GetObject("PicboxAttachments.BackgroundImage"), System.Drawing.Image)
        Me.PicboxAttachments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicboxAttachments.Location = New System.Drawing.Point(994, 127)
        Me.PicboxAttachments.Margin = New System.Windows.Forms.Padding(4)
        Me.PicboxAttachments.Name = "PicboxAttachments"
        Me.PicboxAttachments.Size = New System.Drawing.Size(40, 37)
        Me.PicboxAttachments.TabIndex = 326
        Me.PicboxAttachments.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicboxAttachments, "Photos, Documents, etc.")
        '
        'Frm1Volunteers
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1273, 615)
        Me.Controls.Add(Me.PicboxAttachments)
        Me.Controls.Add(Me.CmbboxNav)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnVolunteersToggle)
        Me.Controls.Add(Me.dgvVolunteers)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1Volunteers"
        Me.Text = "Frm1Volunteers"
        CType(Me.dgvVolunteers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnVolunteersToggle As Button
    Friend WithEvents dgvVolunteers As DataGridView
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblCount As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbboxNav As ComboBox
    Friend WithEvents PicboxAttachments As PictureBox
End Class
