<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MembershipSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MembershipSearch))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtboxEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtboxZip = New System.Windows.Forms.TextBox()
        Me.lblHowAcquired = New System.Windows.Forms.Label()
        Me.TxtboxType = New System.Windows.Forms.TextBox()
        Me.lblotherRescue = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvMembers = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnHistory = New System.Windows.Forms.Button()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(9, 622)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1126, 125)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 207
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Membership")
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1180, 224)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnCopySelection.Size = New System.Drawing.Size(127, 31)
        Me.BtnCopySelection.TabIndex = 146
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(780, 137)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxNotes.TabIndex = 178
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(780, 117)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 185
        Me.Label3.Text = "Notes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxEmail
        '
        Me.TxtboxEmail.Location = New System.Drawing.Point(627, 137)
        Me.TxtboxEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxEmail.Name = "TxtboxEmail"
        Me.TxtboxEmail.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxEmail.TabIndex = 177
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(627, 117)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 17)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "Email"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxZip
        '
        Me.TxtboxZip.Location = New System.Drawing.Point(408, 137)
        Me.TxtboxZip.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxZip.Name = "TxtboxZip"
        Me.TxtboxZip.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxZip.TabIndex = 175
        '
        'lblHowAcquired
        '
        Me.lblHowAcquired.AutoSize = True
        Me.lblHowAcquired.Location = New System.Drawing.Point(406, 117)
        Me.lblHowAcquired.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHowAcquired.Name = "lblHowAcquired"
        Me.lblHowAcquired.Size = New System.Drawing.Size(28, 17)
        Me.lblHowAcquired.TabIndex = 183
        Me.lblHowAcquired.Text = "Zip"
        Me.lblHowAcquired.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxType
        '
        Me.TxtboxType.Location = New System.Drawing.Point(520, 137)
        Me.TxtboxType.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxType.Name = "TxtboxType"
        Me.TxtboxType.Size = New System.Drawing.Size(68, 22)
        Me.TxtboxType.TabIndex = 176
        '
        'lblotherRescue
        '
        Me.lblotherRescue.AutoSize = True
        Me.lblotherRescue.Location = New System.Drawing.Point(518, 117)
        Me.lblotherRescue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblotherRescue.Name = "lblotherRescue"
        Me.lblotherRescue.Size = New System.Drawing.Size(40, 17)
        Me.lblotherRescue.TabIndex = 182
        Me.lblotherRescue.Text = "Type"
        Me.lblotherRescue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(110, 137)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(73, 22)
        Me.TxtboxLastName.TabIndex = 173
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 117)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 17)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Last Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxFirstName
        '
        Me.TxtboxFirstName.Location = New System.Drawing.Point(266, 137)
        Me.TxtboxFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxFirstName.Name = "TxtboxFirstName"
        Me.TxtboxFirstName.Size = New System.Drawing.Size(69, 22)
        Me.TxtboxFirstName.TabIndex = 174
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 117)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "First Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvMembers
        '
        Me.dgvMembers.AllowUserToAddRows = False
        Me.dgvMembers.AllowUserToDeleteRows = False
        Me.dgvMembers.AllowUserToOrderColumns = True
        Me.dgvMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembers.Location = New System.Drawing.Point(47, 165)
        Me.dgvMembers.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMembers.Name = "dgvMembers"
        Me.dgvMembers.ReadOnly = True
        Me.dgvMembers.RowHeadersWidth = 51
        Me.dgvMembers.Size = New System.Drawing.Size(1125, 405)
        Me.dgvMembers.TabIndex = 179
        Me.dgvMembers.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1126, 609)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 609)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1180, 179)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(131, 35)
        Me.BtnHistory.TabIndex = 208
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'Frm1MembershipSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 652)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvMembers)
        Me.Controls.Add(Me.TxtboxEmail)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtboxFirstName)
        Me.Controls.Add(Me.TxtboxZip)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHowAcquired)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.TxtboxType)
        Me.Controls.Add(Me.lblotherRescue)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MembershipSearch"
        Me.Text = "Frm1MembershipSearch"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtboxEmail As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtboxZip As TextBox
    Friend WithEvents lblHowAcquired As Label
    Friend WithEvents TxtboxType As TextBox
    Friend WithEvents lblotherRescue As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtboxFirstName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dgvMembers As DataGridView
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnHistory As Button
End Class
