<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1DonationSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1DonationSearch))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.chkboxInKind = New System.Windows.Forms.CheckBox()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtboxFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDonations = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDonations, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 600)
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
        Me.BtnEdit.Location = New System.Drawing.Point(1100, 121)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 194
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Donation")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1147, 179)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(131, 35)
        Me.BtnHistory.TabIndex = 195
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1148, 221)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Size = New System.Drawing.Size(127, 28)
        Me.BtnCopySelection.TabIndex = 170
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'chkboxInKind
        '
        Me.chkboxInKind.AutoSize = True
        Me.chkboxInKind.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkboxInKind.Location = New System.Drawing.Point(668, 118)
        Me.chkboxInKind.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxInKind.Name = "chkboxInKind"
        Me.chkboxInKind.Size = New System.Drawing.Size(55, 38)
        Me.chkboxInKind.TabIndex = 167
        Me.chkboxInKind.Text = "In Kind"
        Me.chkboxInKind.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkboxInKind.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.chkboxInKind.UseVisualStyleBackColor = True
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkboxElectronic.Location = New System.Drawing.Point(582, 118)
        Me.chkboxElectronic.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Size = New System.Drawing.Size(74, 38)
        Me.chkboxElectronic.TabIndex = 166
        Me.chkboxElectronic.Text = "Electronic"
        Me.chkboxElectronic.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkboxElectronic.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.chkboxElectronic.UseVisualStyleBackColor = True
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(310, 131)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(64, 22)
        Me.TxtboxLastName.TabIndex = 159
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 112)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "Last Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(821, 131)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(137, 22)
        Me.TxtboxNotes.TabIndex = 161
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(818, 111)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 17)
        Me.Label8.TabIndex = 164
        Me.Label8.Text = "Notes"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxFirstName
        '
        Me.TxtboxFirstName.Location = New System.Drawing.Point(456, 131)
        Me.TxtboxFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxFirstName.Name = "TxtboxFirstName"
        Me.TxtboxFirstName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxFirstName.TabIndex = 160
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(450, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "First Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvDonations
        '
        Me.dgvDonations.AllowUserToAddRows = False
        Me.dgvDonations.AllowUserToDeleteRows = False
        Me.dgvDonations.AllowUserToOrderColumns = True
        Me.dgvDonations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDonations.Location = New System.Drawing.Point(120, 160)
        Me.dgvDonations.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDonations.Name = "dgvDonations"
        Me.dgvDonations.ReadOnly = True
        Me.dgvDonations.RowHeadersWidth = 51
        Me.dgvDonations.Size = New System.Drawing.Size(1020, 400)
        Me.dgvDonations.TabIndex = 162
        Me.dgvDonations.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1126, 589)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 589)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1DonationSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.chkboxInKind)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkboxElectronic)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.dgvDonations)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.TxtboxFirstName)
        Me.Controls.Add(Me.Label8)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1DonationSearch"
        Me.Text = "Frm1DonationSearch"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDonations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtboxFirstName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dgvDonations As DataGridView
    Friend WithEvents chkboxInKind As CheckBox
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnEdit As PictureBox
End Class
