<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Memberships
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1Memberships))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.lblExpirationDate = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpboxTypes = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.chkboxInKind = New System.Windows.Forms.CheckBox()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.dtpReceivedDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDonationAmount = New System.Windows.Forms.Label()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpboxTypes.SuspendLayout()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.BtnDelete)
        Me.pnCenterContent.Controls.Add(Me.BtnEdit)
        Me.pnCenterContent.Controls.Add(Me.lblExpirationDate)
        Me.pnCenterContent.Controls.Add(Me.TxtboxLastName)
        Me.pnCenterContent.Controls.Add(Me.lblAnimalName)
        Me.pnCenterContent.Controls.Add(Me.BtnAddNew)
        Me.pnCenterContent.Controls.Add(Me.Panel1)
        Me.pnCenterContent.Controls.Add(Me.DgvPeople)
        Me.pnCenterContent.Location = New System.Drawing.Point(156, 95)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(979, 482)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(911, 10)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 141
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(863, 10)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 142
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit PCO")
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.AutoSize = True
        Me.lblExpirationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpirationDate.Location = New System.Drawing.Point(23, 231)
        Me.lblExpirationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(118, 20)
        Me.lblExpirationDate.TabIndex = 191
        Me.lblExpirationDate.Text = "expiration date"
        Me.lblExpirationDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TxtboxLastName.Location = New System.Drawing.Point(119, 20)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxLastName.TabIndex = 189
        '
        'lblAnimalName
        '
        Me.lblAnimalName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(31, 23)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(76, 17)
        Me.lblAnimalName.TabIndex = 190
        Me.lblAnimalName.Text = "Last Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(817, 10)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 188
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New PCO")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grpboxTypes)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.dtpExpirationDate)
        Me.Panel1.Controls.Add(Me.chkboxInKind)
        Me.Panel1.Controls.Add(Me.chkboxElectronic)
        Me.Panel1.Controls.Add(Me.TxtboxNotes)
        Me.Panel1.Controls.Add(Me.lblNotes)
        Me.Panel1.Controls.Add(Me.dtpReceivedDate)
        Me.Panel1.Controls.Add(Me.TxtboxAmount)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblDonationAmount)
        Me.Panel1.Controls.Add(Me.lblDonationDate)
        Me.Panel1.Location = New System.Drawing.Point(17, 266)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(943, 212)
        Me.Panel1.TabIndex = 187
        '
        'grpboxTypes
        '
        Me.grpboxTypes.Controls.Add(Me.RadioButton1)
        Me.grpboxTypes.Controls.Add(Me.RadioButton2)
        Me.grpboxTypes.Controls.Add(Me.RadioButton3)
        Me.grpboxTypes.Controls.Add(Me.RadioButton4)
        Me.grpboxTypes.Controls.Add(Me.RadioButton5)
        Me.grpboxTypes.Location = New System.Drawing.Point(729, 23)
        Me.grpboxTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxTypes.Name = "grpboxTypes"
        Me.grpboxTypes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxTypes.Size = New System.Drawing.Size(188, 166)
        Me.grpboxTypes.TabIndex = 219
        Me.grpboxTypes.TabStop = False
        Me.grpboxTypes.Text = "Membership Type*"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(17, 139)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton1.TabIndex = 144
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(17, 111)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton2.TabIndex = 143
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.RadioButton3.Location = New System.Drawing.Point(17, 81)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton3.TabIndex = 142
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(17, 52)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton4.TabIndex = 141
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.RadioButton5.Location = New System.Drawing.Point(17, 22)
        Me.RadioButton5.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton5.TabIndex = 140
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.RadioButton5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 10)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(410, 20)
        Me.Label4.TabIndex = 217
        Me.Label4.Text = "Use this area to record a new or renewal membership"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpExpirationDate
        '
        Me.dtpExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpirationDate.Location = New System.Drawing.Point(484, 66)
        Me.dtpExpirationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpirationDate.Name = "dtpExpirationDate"
        Me.dtpExpirationDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpExpirationDate.TabIndex = 216
        '
        'chkboxInKind
        '
        Me.chkboxInKind.AutoSize = True
        Me.chkboxInKind.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkboxInKind.Location = New System.Drawing.Point(387, 52)
        Me.chkboxInKind.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxInKind.Name = "chkboxInKind"
        Me.chkboxInKind.Size = New System.Drawing.Size(55, 38)
        Me.chkboxInKind.TabIndex = 214
        Me.chkboxInKind.Text = "In Kind"
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkboxElectronic.Location = New System.Drawing.Point(297, 52)
        Me.chkboxElectronic.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Size = New System.Drawing.Size(74, 38)
        Me.chkboxElectronic.TabIndex = 213
        Me.chkboxElectronic.Text = "Electronic"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(27, 126)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(623, 74)
        Me.TxtboxNotes.TabIndex = 212
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(27, 106)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(45, 17)
        Me.lblNotes.TabIndex = 207
        Me.lblNotes.Text = "Notes"
        '
        'dtpReceivedDate
        '
        Me.dtpReceivedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReceivedDate.Location = New System.Drawing.Point(27, 66)
        Me.dtpReceivedDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpReceivedDate.Name = "dtpReceivedDate"
        Me.dtpReceivedDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpReceivedDate.TabIndex = 211
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(195, 68)
        Me.TxtboxAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(72, 22)
        Me.TxtboxAmount.TabIndex = 208
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(480, 46)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 17)
        Me.Label2.TabIndex = 206
        Me.Label2.Text = "New Membership Expiration Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDonationAmount
        '
        Me.lblDonationAmount.AutoSize = True
        Me.lblDonationAmount.Location = New System.Drawing.Point(192, 49)
        Me.lblDonationAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationAmount.Name = "lblDonationAmount"
        Me.lblDonationAmount.Size = New System.Drawing.Size(56, 17)
        Me.lblDonationAmount.TabIndex = 209
        Me.lblDonationAmount.Text = "Amount"
        Me.lblDonationAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.Location = New System.Drawing.Point(27, 46)
        Me.lblDonationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Size = New System.Drawing.Size(101, 17)
        Me.lblDonationDate.TabIndex = 210
        Me.lblDonationDate.Text = "Received Date"
        Me.lblDonationDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.AllowUserToOrderColumns = True
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(17, 49)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(944, 178)
        Me.DgvPeople.TabIndex = 146
        Me.DgvPeople.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1012, 585)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1120, 585)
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
        Me.BtnClose.Location = New System.Drawing.Point(1232, 585)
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
        Me.BtnHistory.Location = New System.Drawing.Point(1155, 155)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(114, 33)
        Me.BtnHistory.TabIndex = 57
        Me.BtnHistory.Text = "PCO History"
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'Frm1Memberships
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1Memberships"
        Me.Text = "Frm1Memberships"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpboxTypes.ResumeLayout(False)
        Me.grpboxTypes.PerformLayout()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents dtpExpirationDate As DateTimePicker
    Friend WithEvents chkboxInKind As CheckBox
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents dtpReceivedDate As DateTimePicker
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblDonationAmount As Label
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents lblExpirationDate As Label
    Friend WithEvents grpboxTypes As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnDelete As PictureBox
End Class
