<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventDonation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1EventDonation))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.rbClear = New System.Windows.Forms.RadioButton()
        Me.lblParticipants = New System.Windows.Forms.Label()
        Me.numupdNoOfSponsorships = New System.Windows.Forms.NumericUpDown()
        Me.grpboxSponsorshipLevels = New System.Windows.Forms.GroupBox()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.lblSponsorsedParticipants = New System.Windows.Forms.Label()
        Me.lblSponsorships = New System.Windows.Forms.Label()
        Me.TxtboxAuctionRaffleItem = New System.Windows.Forms.TextBox()
        Me.lblAuctionRaffle = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.dtpDonationDate = New System.Windows.Forms.DateTimePicker()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.grpboxDonationTypes = New System.Windows.Forms.GroupBox()
        Me.rbRaffleItem = New System.Windows.Forms.RadioButton()
        Me.rbMoney = New System.Windows.Forms.RadioButton()
        Me.rbAuctionItem = New System.Windows.Forms.RadioButton()
        Me.rbInKind = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.numupdNoOfSponsorships, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxSponsorshipLevels.SuspendLayout()
        Me.grpboxDonationTypes.SuspendLayout()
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
        Me.lblMessage.Location = New System.Drawing.Point(4, 596)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(906, 585)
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
        Me.BtnSave.Location = New System.Drawing.Point(1124, 585)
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
        Me.BtnClose.Location = New System.Drawing.Point(1233, 585)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventName.Location = New System.Drawing.Point(633, 48)
        Me.lblEventName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(114, 25)
        Me.lblEventName.TabIndex = 149
        Me.lblEventName.Text = "event name"
        Me.lblEventName.UseMnemonic = False
        '
        'picboxPhoto
        '
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1139, 7)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(207, 164)
        Me.picboxPhoto.TabIndex = 154
        Me.picboxPhoto.TabStop = False
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.rbClear)
        Me.pnCenterContent.Controls.Add(Me.lblParticipants)
        Me.pnCenterContent.Controls.Add(Me.numupdNoOfSponsorships)
        Me.pnCenterContent.Controls.Add(Me.grpboxSponsorshipLevels)
        Me.pnCenterContent.Controls.Add(Me.lblSponsorsedParticipants)
        Me.pnCenterContent.Controls.Add(Me.lblSponsorships)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAuctionRaffleItem)
        Me.pnCenterContent.Controls.Add(Me.lblAuctionRaffle)
        Me.pnCenterContent.Controls.Add(Me.TxtboxNotes)
        Me.pnCenterContent.Controls.Add(Me.lblNotes)
        Me.pnCenterContent.Controls.Add(Me.dtpDonationDate)
        Me.pnCenterContent.Controls.Add(Me.chkboxElectronic)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAmount)
        Me.pnCenterContent.Controls.Add(Me.lblAmount)
        Me.pnCenterContent.Controls.Add(Me.lblDonationDate)
        Me.pnCenterContent.Controls.Add(Me.grpboxDonationTypes)
        Me.pnCenterContent.Location = New System.Drawing.Point(148, 108)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(983, 464)
        Me.pnCenterContent.TabIndex = 153
        '
        'rbClear
        '
        Me.rbClear.AutoSize = True
        Me.rbClear.Location = New System.Drawing.Point(871, 36)
        Me.rbClear.Margin = New System.Windows.Forms.Padding(4)
        Me.rbClear.Name = "rbClear"
        Me.rbClear.Size = New System.Drawing.Size(62, 21)
        Me.rbClear.TabIndex = 172
        Me.rbClear.TabStop = True
        Me.rbClear.Text = "Clear"
        Me.rbClear.UseVisualStyleBackColor = True
        '
        'lblParticipants
        '
        Me.lblParticipants.AutoSize = True
        Me.lblParticipants.Location = New System.Drawing.Point(685, 209)
        Me.lblParticipants.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblParticipants.Name = "lblParticipants"
        Me.lblParticipants.Size = New System.Drawing.Size(234, 34)
        Me.lblParticipants.TabIndex = 175
        Me.lblParticipants.Text = "How many, if any, participants come" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with this sponorship level? "
        Me.lblParticipants.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numupdNoOfSponsorships
        '
        Me.numupdNoOfSponsorships.Location = New System.Drawing.Point(689, 245)
        Me.numupdNoOfSponsorships.Margin = New System.Windows.Forms.Padding(4)
        Me.numupdNoOfSponsorships.Name = "numupdNoOfSponsorships"
        Me.numupdNoOfSponsorships.Size = New System.Drawing.Size(63, 22)
        Me.numupdNoOfSponsorships.TabIndex = 174
        '
        'grpboxSponsorshipLevels
        '
        Me.grpboxSponsorshipLevels.Controls.Add(Me.rb5)
        Me.grpboxSponsorshipLevels.Controls.Add(Me.rb1)
        Me.grpboxSponsorshipLevels.Controls.Add(Me.rb2)
        Me.grpboxSponsorshipLevels.Controls.Add(Me.rb3)
        Me.grpboxSponsorshipLevels.Controls.Add(Me.rb4)
        Me.grpboxSponsorshipLevels.Location = New System.Drawing.Point(679, 20)
        Me.grpboxSponsorshipLevels.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxSponsorshipLevels.Name = "grpboxSponsorshipLevels"
        Me.grpboxSponsorshipLevels.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxSponsorshipLevels.Size = New System.Drawing.Size(169, 170)
        Me.grpboxSponsorshipLevels.TabIndex = 173
        Me.grpboxSponsorshipLevels.TabStop = False
        Me.grpboxSponsorshipLevels.Text = "Sponsorship Level"
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(19, 137)
        Me.rb5.Margin = New System.Windows.Forms.Padding(4)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(50, 21)
        Me.rb5.TabIndex = 4
        Me.rb5.TabStop = True
        Me.rb5.Text = "rb5"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(19, 26)
        Me.rb1.Margin = New System.Windows.Forms.Padding(4)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(50, 21)
        Me.rb1.TabIndex = 3
        Me.rb1.TabStop = True
        Me.rb1.Text = "rb1"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(17, 54)
        Me.rb2.Margin = New System.Windows.Forms.Padding(4)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(50, 21)
        Me.rb2.TabIndex = 2
        Me.rb2.TabStop = True
        Me.rb2.Text = "rb2"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(19, 82)
        Me.rb3.Margin = New System.Windows.Forms.Padding(4)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(50, 21)
        Me.rb3.TabIndex = 1
        Me.rb3.TabStop = True
        Me.rb3.Text = "rb3"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(19, 111)
        Me.rb4.Margin = New System.Windows.Forms.Padding(4)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(50, 21)
        Me.rb4.TabIndex = 0
        Me.rb4.TabStop = True
        Me.rb4.Text = "rb4"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'lblSponsorsedParticipants
        '
        Me.lblSponsorsedParticipants.AutoSize = True
        Me.lblSponsorsedParticipants.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSponsorsedParticipants.Location = New System.Drawing.Point(8, 378)
        Me.lblSponsorsedParticipants.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSponsorsedParticipants.Name = "lblSponsorsedParticipants"
        Me.lblSponsorsedParticipants.Size = New System.Drawing.Size(166, 18)
        Me.lblSponsorsedParticipants.TabIndex = 171
        Me.lblSponsorsedParticipants.Text = "Sponsored Participants:"
        Me.lblSponsorsedParticipants.UseMnemonic = False
        '
        'lblSponsorships
        '
        Me.lblSponsorships.AutoSize = True
        Me.lblSponsorships.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSponsorships.Location = New System.Drawing.Point(247, 357)
        Me.lblSponsorships.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSponsorships.Name = "lblSponsorships"
        Me.lblSponsorships.Size = New System.Drawing.Size(128, 20)
        Me.lblSponsorships.TabIndex = 170
        Me.lblSponsorships.Text = "lblSponsorships"
        Me.lblSponsorships.UseMnemonic = False
        '
        'TxtboxAuctionRaffleItem
        '
        Me.TxtboxAuctionRaffleItem.Location = New System.Drawing.Point(175, 226)
        Me.TxtboxAuctionRaffleItem.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAuctionRaffleItem.Multiline = True
        Me.TxtboxAuctionRaffleItem.Name = "TxtboxAuctionRaffleItem"
        Me.TxtboxAuctionRaffleItem.Size = New System.Drawing.Size(453, 47)
        Me.TxtboxAuctionRaffleItem.TabIndex = 166
        '
        'lblAuctionRaffle
        '
        Me.lblAuctionRaffle.AutoSize = True
        Me.lblAuctionRaffle.Location = New System.Drawing.Point(4, 228)
        Me.lblAuctionRaffle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAuctionRaffle.Name = "lblAuctionRaffle"
        Me.lblAuctionRaffle.Size = New System.Drawing.Size(160, 17)
        Me.lblAuctionRaffle.TabIndex = 169
        Me.lblAuctionRaffle.Text = "Auction or Raffle Item(s)"
        Me.lblAuctionRaffle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(175, 298)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(453, 47)
        Me.TxtboxNotes.TabIndex = 167
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(109, 302)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(45, 17)
        Me.lblNotes.TabIndex = 168
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDonationDate
        '
        Me.dtpDonationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDonationDate.Location = New System.Drawing.Point(175, 110)
        Me.dtpDonationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDonationDate.Name = "dtpDonationDate"
        Me.dtpDonationDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpDonationDate.TabIndex = 161
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxElectronic.Location = New System.Drawing.Point(95, 190)
        Me.chkboxElectronic.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Size = New System.Drawing.Size(92, 21)
        Me.chkboxElectronic.TabIndex = 163
        Me.chkboxElectronic.Text = "Electronic"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(175, 145)
        Me.TxtboxAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(72, 22)
        Me.TxtboxAmount.TabIndex = 162
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmount.Location = New System.Drawing.Point(55, 149)
        Me.lblAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(101, 17)
        Me.lblAmount.TabIndex = 164
        Me.lblAmount.Text = "Amount/Value*"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDonationDate.Location = New System.Drawing.Point(55, 110)
        Me.lblDonationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Size = New System.Drawing.Size(104, 17)
        Me.lblDonationDate.TabIndex = 165
        Me.lblDonationDate.Text = "Donation Date*"
        Me.lblDonationDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpboxDonationTypes
        '
        Me.grpboxDonationTypes.Controls.Add(Me.rbRaffleItem)
        Me.grpboxDonationTypes.Controls.Add(Me.rbMoney)
        Me.grpboxDonationTypes.Controls.Add(Me.rbAuctionItem)
        Me.grpboxDonationTypes.Controls.Add(Me.rbInKind)
        Me.grpboxDonationTypes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxDonationTypes.Location = New System.Drawing.Point(33, 20)
        Me.grpboxDonationTypes.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxDonationTypes.Name = "grpboxDonationTypes"
        Me.grpboxDonationTypes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxDonationTypes.Size = New System.Drawing.Size(485, 66)
        Me.grpboxDonationTypes.TabIndex = 11
        Me.grpboxDonationTypes.TabStop = False
        Me.grpboxDonationTypes.Text = "Type of Donation*"
        '
        'rbRaffleItem
        '
        Me.rbRaffleItem.AutoSize = True
        Me.rbRaffleItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRaffleItem.Location = New System.Drawing.Point(235, 27)
        Me.rbRaffleItem.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRaffleItem.Name = "rbRaffleItem"
        Me.rbRaffleItem.Size = New System.Drawing.Size(96, 21)
        Me.rbRaffleItem.TabIndex = 4
        Me.rbRaffleItem.TabStop = True
        Me.rbRaffleItem.Text = "Raffle Item"
        Me.rbRaffleItem.UseVisualStyleBackColor = True
        '
        'rbMoney
        '
        Me.rbMoney.AutoSize = True
        Me.rbMoney.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMoney.Location = New System.Drawing.Point(19, 27)
        Me.rbMoney.Margin = New System.Windows.Forms.Padding(4)
        Me.rbMoney.Name = "rbMoney"
        Me.rbMoney.Size = New System.Drawing.Size(71, 21)
        Me.rbMoney.TabIndex = 3
        Me.rbMoney.TabStop = True
        Me.rbMoney.Text = "Money"
        Me.rbMoney.UseVisualStyleBackColor = True
        '
        'rbAuctionItem
        '
        Me.rbAuctionItem.AutoSize = True
        Me.rbAuctionItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAuctionItem.Location = New System.Drawing.Point(111, 27)
        Me.rbAuctionItem.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAuctionItem.Name = "rbAuctionItem"
        Me.rbAuctionItem.Size = New System.Drawing.Size(106, 21)
        Me.rbAuctionItem.TabIndex = 1
        Me.rbAuctionItem.TabStop = True
        Me.rbAuctionItem.Text = "Auction Item"
        Me.rbAuctionItem.UseVisualStyleBackColor = True
        '
        'rbInKind
        '
        Me.rbInKind.AutoSize = True
        Me.rbInKind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbInKind.Location = New System.Drawing.Point(349, 27)
        Me.rbInKind.Margin = New System.Windows.Forms.Padding(4)
        Me.rbInKind.Name = "rbInKind"
        Me.rbInKind.Size = New System.Drawing.Size(72, 21)
        Me.rbInKind.TabIndex = 2
        Me.rbInKind.TabStop = True
        Me.rbInKind.Text = "In Kind"
        Me.rbInKind.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1015, 585)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 155
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1EventDonation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1EventDonation"
        Me.Text = "Frm1EventDonation"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.numupdNoOfSponsorships, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxSponsorshipLevels.ResumeLayout(False)
        Me.grpboxSponsorshipLevels.PerformLayout()
        Me.grpboxDonationTypes.ResumeLayout(False)
        Me.grpboxDonationTypes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblEventName As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents rbClear As RadioButton
    Friend WithEvents lblParticipants As Label
    Friend WithEvents numupdNoOfSponsorships As NumericUpDown
    Friend WithEvents grpboxSponsorshipLevels As GroupBox
    Friend WithEvents rb5 As RadioButton
    Friend WithEvents rb1 As RadioButton
    Friend WithEvents rb2 As RadioButton
    Friend WithEvents rb3 As RadioButton
    Friend WithEvents rb4 As RadioButton
    Friend WithEvents lblSponsorsedParticipants As Label
    Friend WithEvents lblSponsorships As Label
    Friend WithEvents TxtboxAuctionRaffleItem As TextBox
    Friend WithEvents lblAuctionRaffle As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents dtpDonationDate As DateTimePicker
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents lblAmount As Label
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents grpboxDonationTypes As GroupBox
    Friend WithEvents rbRaffleItem As RadioButton
    Friend WithEvents rbMoney As RadioButton
    Friend WithEvents rbAuctionItem As RadioButton
    Friend WithEvents rbInKind As RadioButton
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
