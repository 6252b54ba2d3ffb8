<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventPersonnelSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1EventPersonnelSearch))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.TxtboxAuctionItems = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtboxSponsorship = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtboxEvent = New System.Windows.Forms.TextBox()
        Me.lblEvent = New System.Windows.Forms.Label()
        Me.TxtboxRole = New System.Windows.Forms.TextBox()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtboxFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 574)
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
        Me.BtnEdit.Location = New System.Drawing.Point(1147, 115)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 206
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit")
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1193, 180)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnCopySelection.Size = New System.Drawing.Size(131, 31)
        Me.BtnCopySelection.TabIndex = 205
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.AllowUserToOrderColumns = True
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(123, 155)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(1065, 371)
        Me.DgvPeople.TabIndex = 203
        Me.DgvPeople.TabStop = False
        '
        'TxtboxAuctionItems
        '
        Me.TxtboxAuctionItems.Location = New System.Drawing.Point(807, 126)
        Me.TxtboxAuctionItems.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAuctionItems.Name = "TxtboxAuctionItems"
        Me.TxtboxAuctionItems.Size = New System.Drawing.Size(115, 22)
        Me.TxtboxAuctionItems.TabIndex = 194
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label4.Location = New System.Drawing.Point(784, 104)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 17)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "Auction and Raffle Items"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(957, 126)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(112, 22)
        Me.TxtboxNotes.TabIndex = 195
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(953, 104)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 201
        Me.Label3.Text = "Notes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxSponsorship
        '
        Me.TxtboxSponsorship.Location = New System.Drawing.Point(680, 126)
        Me.TxtboxSponsorship.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxSponsorship.Name = "TxtboxSponsorship"
        Me.TxtboxSponsorship.Size = New System.Drawing.Size(97, 22)
        Me.TxtboxSponsorship.TabIndex = 193
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(679, 104)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 17)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "Sponsorship"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxEvent
        '
        Me.TxtboxEvent.Location = New System.Drawing.Point(440, 126)
        Me.TxtboxEvent.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxEvent.Name = "TxtboxEvent"
        Me.TxtboxEvent.Size = New System.Drawing.Size(95, 22)
        Me.TxtboxEvent.TabIndex = 191
        '
        'lblEvent
        '
        Me.lblEvent.AutoSize = True
        Me.lblEvent.Location = New System.Drawing.Point(444, 104)
        Me.lblEvent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(44, 17)
        Me.lblEvent.TabIndex = 199
        Me.lblEvent.Text = "Event"
        Me.lblEvent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxRole
        '
        Me.TxtboxRole.Location = New System.Drawing.Point(575, 126)
        Me.TxtboxRole.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxRole.Name = "TxtboxRole"
        Me.TxtboxRole.Size = New System.Drawing.Size(69, 22)
        Me.TxtboxRole.TabIndex = 192
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Location = New System.Drawing.Point(575, 104)
        Me.lblRole.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(37, 17)
        Me.lblRole.TabIndex = 198
        Me.lblRole.Text = "Role"
        Me.lblRole.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(196, 126)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxLastName.TabIndex = 189
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(197, 104)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 17)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "Last Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxFirstName
        '
        Me.TxtboxFirstName.Location = New System.Drawing.Point(321, 126)
        Me.TxtboxFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxFirstName.Name = "TxtboxFirstName"
        Me.TxtboxFirstName.Size = New System.Drawing.Size(85, 22)
        Me.TxtboxFirstName.TabIndex = 190
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(324, 104)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "First Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1129, 563)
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
        Me.BtnClose.Location = New System.Drawing.Point(1237, 563)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EventPersonnelSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 606)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.TxtboxAuctionItems)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtboxSponsorship)
        Me.Controls.Add(Me.TxtboxFirstName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtboxEvent)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.lblEvent)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.TxtboxRole)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1EventPersonnelSearch"
        Me.Text = "Frm1EventPersonnelSearch"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents TxtboxAuctionItems As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtboxSponsorship As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtboxEvent As TextBox
    Friend WithEvents lblEvent As Label
    Friend WithEvents TxtboxRole As TextBox
    Friend WithEvents lblRole As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtboxFirstName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
