<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MilestoneSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MilestoneSearch))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtboxOtherRescueIDNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtboxHowAcquired = New System.Windows.Forms.TextBox()
        Me.lblHowAcquired = New System.Windows.Forms.Label()
        Me.TxtboxOtherRescue = New System.Windows.Forms.TextBox()
        Me.lblOtherRescue = New System.Windows.Forms.Label()
        Me.TxtboxMilestoneType = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvMilestones = New System.Windows.Forms.DataGridView()
        Me.TxtboxAnimal = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        CType(Me.dgvMilestones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 606)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(131, 555)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(88, 17)
        Me.lblCount.TabIndex = 173
        Me.lblCount.Text = "animal count"
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1163, 177)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Size = New System.Drawing.Size(127, 28)
        Me.BtnCopySelection.TabIndex = 172
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(924, 134)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxNotes.TabIndex = 169
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(921, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Notes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxOtherRescueIDNo
        '
        Me.TxtboxOtherRescueIDNo.Location = New System.Drawing.Point(779, 134)
        Me.TxtboxOtherRescueIDNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxOtherRescueIDNo.Name = "TxtboxOtherRescueIDNo"
        Me.TxtboxOtherRescueIDNo.Size = New System.Drawing.Size(95, 22)
        Me.TxtboxOtherRescueIDNo.TabIndex = 159
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(773, 112)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 17)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "Other Rescue ID No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxHowAcquired
        '
        Me.TxtboxHowAcquired.Location = New System.Drawing.Point(540, 134)
        Me.TxtboxHowAcquired.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxHowAcquired.Name = "TxtboxHowAcquired"
        Me.TxtboxHowAcquired.Size = New System.Drawing.Size(97, 22)
        Me.TxtboxHowAcquired.TabIndex = 157
        '
        'lblHowAcquired
        '
        Me.lblHowAcquired.AutoSize = True
        Me.lblHowAcquired.Location = New System.Drawing.Point(536, 112)
        Me.lblHowAcquired.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHowAcquired.Name = "lblHowAcquired"
        Me.lblHowAcquired.Size = New System.Drawing.Size(95, 17)
        Me.lblHowAcquired.TabIndex = 166
        Me.lblHowAcquired.Text = "How Acquired"
        Me.lblHowAcquired.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxOtherRescue
        '
        Me.TxtboxOtherRescue.Location = New System.Drawing.Point(645, 134)
        Me.TxtboxOtherRescue.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxOtherRescue.Name = "TxtboxOtherRescue"
        Me.TxtboxOtherRescue.Size = New System.Drawing.Size(105, 22)
        Me.TxtboxOtherRescue.TabIndex = 158
        '
        'lblOtherRescue
        '
        Me.lblOtherRescue.AutoSize = True
        Me.lblOtherRescue.Location = New System.Drawing.Point(643, 112)
        Me.lblOtherRescue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOtherRescue.Name = "lblOtherRescue"
        Me.lblOtherRescue.Size = New System.Drawing.Size(96, 17)
        Me.lblOtherRescue.TabIndex = 165
        Me.lblOtherRescue.Text = "Other Rescue"
        Me.lblOtherRescue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxMilestoneType
        '
        Me.TxtboxMilestoneType.Location = New System.Drawing.Point(235, 134)
        Me.TxtboxMilestoneType.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxMilestoneType.Name = "TxtboxMilestoneType"
        Me.TxtboxMilestoneType.Size = New System.Drawing.Size(97, 22)
        Me.TxtboxMilestoneType.TabIndex = 154
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 112)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 164
        Me.Label2.Text = "Milestone"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxName
        '
        Me.TxtboxName.Location = New System.Drawing.Point(355, 134)
        Me.TxtboxName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxName.Name = "TxtboxName"
        Me.TxtboxName.Size = New System.Drawing.Size(87, 22)
        Me.TxtboxName.TabIndex = 155
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(352, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvMilestones
        '
        Me.dgvMilestones.AllowUserToAddRows = False
        Me.dgvMilestones.AllowUserToDeleteRows = False
        Me.dgvMilestones.AllowUserToOrderColumns = True
        Me.dgvMilestones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMilestones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMilestones.Location = New System.Drawing.Point(96, 162)
        Me.dgvMilestones.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMilestones.Name = "dgvMilestones"
        Me.dgvMilestones.ReadOnly = True
        Me.dgvMilestones.RowHeadersWidth = 51
        Me.dgvMilestones.Size = New System.Drawing.Size(1059, 374)
        Me.dgvMilestones.TabIndex = 162
        Me.dgvMilestones.TabStop = False
        '
        'TxtboxAnimal
        '
        Me.TxtboxAnimal.Location = New System.Drawing.Point(459, 134)
        Me.TxtboxAnimal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimal.Name = "TxtboxAnimal"
        Me.TxtboxAnimal.Size = New System.Drawing.Size(61, 22)
        Me.TxtboxAnimal.TabIndex = 156
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(456, 112)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(40, 17)
        Me.lblAnimalName.TabIndex = 161
        Me.lblAnimalName.Text = "Type"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1135, 592)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 146
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1243, 592)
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
        Me.BtnEdit.Location = New System.Drawing.Point(1115, 123)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 211
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Milestone")
        '
        'Frm1MilestoneSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 635)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TxtboxOtherRescueIDNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxHowAcquired)
        Me.Controls.Add(Me.lblHowAcquired)
        Me.Controls.Add(Me.dgvMilestones)
        Me.Controls.Add(Me.TxtboxOtherRescue)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.lblOtherRescue)
        Me.Controls.Add(Me.TxtboxAnimal)
        Me.Controls.Add(Me.TxtboxMilestoneType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtboxName)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MilestoneSearch"
        Me.Text = "Frm1MilestoneSearch"
        CType(Me.dgvMilestones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents TxtboxOtherRescueIDNo As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtboxHowAcquired As TextBox
    Friend WithEvents lblHowAcquired As Label
    Friend WithEvents TxtboxOtherRescue As TextBox
    Public WithEvents lblOtherRescue As Label
    Friend WithEvents TxtboxMilestoneType As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtboxName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dgvMilestones As DataGridView
    Friend WithEvents TxtboxAnimal As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents lblCount As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
