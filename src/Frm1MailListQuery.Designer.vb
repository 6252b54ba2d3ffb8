<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MailListQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MailListQuery))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.grpboxRegularMail = New System.Windows.Forms.GroupBox()
        Me.rbAllGoodEmail = New System.Windows.Forms.RadioButton()
        Me.rbInvalidEmailFormat = New System.Windows.Forms.RadioButton()
        Me.rbNoEmailAddress = New System.Windows.Forms.RadioButton()
        Me.rbAllGoodMail = New System.Windows.Forms.RadioButton()
        Me.rbNotOnMailList = New System.Windows.Forms.RadioButton()
        Me.rbIncompleteAddress = New System.Windows.Forms.RadioButton()
        Me.lblMadeADonation = New System.Windows.Forms.Label()
        Me.lblAdoptedAnAnimal = New System.Windows.Forms.Label()
        Me.lblAddedToDatabase = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numupdwnDonated = New System.Windows.Forms.NumericUpDown()
        Me.numupdwnAdopted = New System.Windows.Forms.NumericUpDown()
        Me.numupdwnAddedToDatabase = New System.Windows.Forms.NumericUpDown()
        Me.chkboxDonated = New System.Windows.Forms.CheckBox()
        Me.chkboxAdopted = New System.Windows.Forms.CheckBox()
        Me.chkboxAddedToDatabase = New System.Windows.Forms.CheckBox()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        Me.grpboxRegularMail.SuspendLayout()
        CType(Me.numupdwnDonated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numupdwnAdopted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numupdwnAddedToDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(12, 598)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.lblGo)
        Me.pnCenterContent.Controls.Add(Me.grpboxRegularMail)
        Me.pnCenterContent.Controls.Add(Me.lblMadeADonation)
        Me.pnCenterContent.Controls.Add(Me.lblAdoptedAnAnimal)
        Me.pnCenterContent.Controls.Add(Me.lblAddedToDatabase)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.numupdwnDonated)
        Me.pnCenterContent.Controls.Add(Me.numupdwnAdopted)
        Me.pnCenterContent.Controls.Add(Me.numupdwnAddedToDatabase)
        Me.pnCenterContent.Controls.Add(Me.chkboxDonated)
        Me.pnCenterContent.Controls.Add(Me.chkboxAdopted)
        Me.pnCenterContent.Controls.Add(Me.chkboxAddedToDatabase)
        Me.pnCenterContent.Location = New System.Drawing.Point(189, 98)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(979, 464)
        Me.pnCenterContent.TabIndex = 5
        '
        'lblGo
        '
        Me.lblGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGo.Image = CType(resources.GetObject("lblGo.Image"), System.Drawing.Image)
        Me.lblGo.Location = New System.Drawing.Point(687, 302)
        Me.lblGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(53, 57)
        Me.lblGo.TabIndex = 168
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpboxRegularMail
        '
        Me.grpboxRegularMail.Controls.Add(Me.rbAllGoodEmail)
        Me.grpboxRegularMail.Controls.Add(Me.rbInvalidEmailFormat)
        Me.grpboxRegularMail.Controls.Add(Me.rbNoEmailAddress)
        Me.grpboxRegularMail.Controls.Add(Me.rbAllGoodMail)
        Me.grpboxRegularMail.Controls.Add(Me.rbNotOnMailList)
        Me.grpboxRegularMail.Controls.Add(Me.rbIncompleteAddress)
        Me.grpboxRegularMail.Location = New System.Drawing.Point(44, 35)
        Me.grpboxRegularMail.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxRegularMail.Name = "grpboxRegularMail"
        Me.grpboxRegularMail.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxRegularMail.Size = New System.Drawing.Size(786, 146)
        Me.grpboxRegularMail.TabIndex = 160
        Me.grpboxRegularMail.TabStop = False
        '
        'rbAllGoodEmail
        '
        Me.rbAllGoodEmail.AutoSize = True
        Me.rbAllGoodEmail.Location = New System.Drawing.Point(399, 103)
        Me.rbAllGoodEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAllGoodEmail.Name = "rbAllGoodEmail"
        Me.rbAllGoodEmail.Size = New System.Drawing.Size(360, 21)
        Me.rbAllGoodEmail.TabIndex = 15
        Me.rbAllGoodEmail.TabStop = True
        Me.rbAllGoodEmail.Text = "PCOs on mail list and with valid email address format"
        Me.rbAllGoodEmail.UseVisualStyleBackColor = True
        '
        'rbInvalidEmailFormat
        '
        Me.rbInvalidEmailFormat.AutoSize = True
        Me.rbInvalidEmailFormat.Location = New System.Drawing.Point(399, 68)
        Me.rbInvalidEmailFormat.Margin = New System.Windows.Forms.Padding(4)
        Me.rbInvalidEmailFormat.Name = "rbInvalidEmailFormat"
        Me.rbInvalidEmailFormat.Size = New System.Drawing.Size(273, 21)
        Me.rbInvalidEmailFormat.TabIndex = 14
        Me.rbInvalidEmailFormat.TabStop = True
        Me.rbInvalidEmailFormat.Text = "PCOs with invalid email address format"
        Me.rbInvalidEmailFormat.UseVisualStyleBackColor = True
        '
        'rbNoEmailAddress
        '
        Me.rbNoEmailAddress.AutoSize = True
        Me.rbNoEmailAddress.Location = New System.Drawing.Point(398, 24)
        Me.rbNoEmailAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.rbNoEmailAddress.Name = "rbNoEmailAddress"
        Me.rbNoEmailAddress.Size = New System.Drawing.Size(205, 21)
        Me.rbNoEmailAddress.TabIndex = 13
        Me.rbNoEmailAddress.TabStop = True
        Me.rbNoEmailAddress.Text = "PCOs with no email address"
        Me.rbNoEmailAddress.UseVisualStyleBackColor = True
        '
        'rbAllGoodMail
        '
        Me.rbAllGoodMail.AutoSize = True
        Me.rbAllGoodMail.Location = New System.Drawing.Point(31, 23)
        Me.rbAllGoodMail.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAllGoodMail.Name = "rbAllGoodMail"
        Me.rbAllGoodMail.Size = New System.Drawing.Size(307, 21)
        Me.rbAllGoodMail.TabIndex = 9
        Me.rbAllGoodMail.TabStop = True
        Me.rbAllGoodMail.Text = "PCOs on mail list and with complete address"
        Me.rbAllGoodMail.UseVisualStyleBackColor = True
        '
        'rbNotOnMailList
        '
        Me.rbNotOnMailList.AutoSize = True
        Me.rbNotOnMailList.Location = New System.Drawing.Point(32, 66)
        Me.rbNotOnMailList.Margin = New System.Windows.Forms.Padding(4)
        Me.rbNotOnMailList.Name = "rbNotOnMailList"
        Me.rbNotOnMailList.Size = New System.Drawing.Size(183, 21)
        Me.rbNotOnMailList.TabIndex = 4
        Me.rbNotOnMailList.TabStop = True
        Me.rbNotOnMailList.Text = "PCOs not on the mail list"
        Me.rbNotOnMailList.UseVisualStyleBackColor = True
        '
        'rbIncompleteAddress
        '
        Me.rbIncompleteAddress.AutoSize = True
        Me.rbIncompleteAddress.Location = New System.Drawing.Point(33, 107)
        Me.rbIncompleteAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIncompleteAddress.Name = "rbIncompleteAddress"
        Me.rbIncompleteAddress.Size = New System.Drawing.Size(221, 21)
        Me.rbIncompleteAddress.TabIndex = 2
        Me.rbIncompleteAddress.TabStop = True
        Me.rbIncompleteAddress.Text = "PCOs with Incomplete Address"
        Me.rbIncompleteAddress.UseVisualStyleBackColor = True
        '
        'lblMadeADonation
        '
        Me.lblMadeADonation.AutoSize = True
        Me.lblMadeADonation.Location = New System.Drawing.Point(108, 371)
        Me.lblMadeADonation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMadeADonation.Name = "lblMadeADonation"
        Me.lblMadeADonation.Size = New System.Drawing.Size(286, 17)
        Me.lblMadeADonation.TabIndex = 154
        Me.lblMadeADonation.Text = "Made a donation in the last number of years"
        '
        'lblAdoptedAnAnimal
        '
        Me.lblAdoptedAnAnimal.AutoSize = True
        Me.lblAdoptedAnAnimal.Location = New System.Drawing.Point(108, 302)
        Me.lblAdoptedAnAnimal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdoptedAnAnimal.Name = "lblAdoptedAnAnimal"
        Me.lblAdoptedAnAnimal.Size = New System.Drawing.Size(298, 17)
        Me.lblAdoptedAnAnimal.TabIndex = 153
        Me.lblAdoptedAnAnimal.Text = "Adopted an animal in the last number of years"
        '
        'lblAddedToDatabase
        '
        Me.lblAddedToDatabase.AutoSize = True
        Me.lblAddedToDatabase.Location = New System.Drawing.Point(107, 234)
        Me.lblAddedToDatabase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAddedToDatabase.Name = "lblAddedToDatabase"
        Me.lblAddedToDatabase.Size = New System.Drawing.Size(355, 17)
        Me.lblAddedToDatabase.TabIndex = 152
        Me.lblAddedToDatabase.Text = "Was added to the database in the last number of years"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(80, 339)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 17)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Or"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(79, 270)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 17)
        Me.Label1.TabIndex = 150
        Me.Label1.Text = "Or"
        '
        'numupdwnDonated
        '
        Me.numupdwnDonated.Location = New System.Drawing.Point(500, 360)
        Me.numupdwnDonated.Margin = New System.Windows.Forms.Padding(4)
        Me.numupdwnDonated.Name = "numupdwnDonated"
        Me.numupdwnDonated.Size = New System.Drawing.Size(47, 22)
        Me.numupdwnDonated.TabIndex = 149
        '
        'numupdwnAdopted
        '
        Me.numupdwnAdopted.Location = New System.Drawing.Point(500, 298)
        Me.numupdwnAdopted.Margin = New System.Windows.Forms.Padding(4)
        Me.numupdwnAdopted.Name = "numupdwnAdopted"
        Me.numupdwnAdopted.Size = New System.Drawing.Size(47, 22)
        Me.numupdwnAdopted.TabIndex = 148
        '
        'numupdwnAddedToDatabase
        '
        Me.numupdwnAddedToDatabase.Location = New System.Drawing.Point(500, 229)
        Me.numupdwnAddedToDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.numupdwnAddedToDatabase.Name = "numupdwnAddedToDatabase"
        Me.numupdwnAddedToDatabase.Size = New System.Drawing.Size(47, 22)
        Me.numupdwnAddedToDatabase.TabIndex = 145
        '
        'chkboxDonated
        '
        Me.chkboxDonated.AutoSize = True
        Me.chkboxDonated.Location = New System.Drawing.Point(79, 371)
        Me.chkboxDonated.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxDonated.Name = "chkboxDonated"
        Me.chkboxDonated.Size = New System.Drawing.Size(18, 17)
        Me.chkboxDonated.TabIndex = 147
        Me.chkboxDonated.UseVisualStyleBackColor = True
        '
        'chkboxAdopted
        '
        Me.chkboxAdopted.AutoSize = True
        Me.chkboxAdopted.Location = New System.Drawing.Point(79, 302)
        Me.chkboxAdopted.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxAdopted.Name = "chkboxAdopted"
        Me.chkboxAdopted.Size = New System.Drawing.Size(18, 17)
        Me.chkboxAdopted.TabIndex = 146
        Me.chkboxAdopted.UseVisualStyleBackColor = True
        '
        'chkboxAddedToDatabase
        '
        Me.chkboxAddedToDatabase.AutoSize = True
        Me.chkboxAddedToDatabase.Location = New System.Drawing.Point(79, 233)
        Me.chkboxAddedToDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxAddedToDatabase.Name = "chkboxAddedToDatabase"
        Me.chkboxAddedToDatabase.Size = New System.Drawing.Size(18, 17)
        Me.chkboxAddedToDatabase.TabIndex = 145
        Me.chkboxAddedToDatabase.UseVisualStyleBackColor = True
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
        'Frm1MailListQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MailListQuery"
        Me.Text = "Frm1MailListQuery"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        Me.grpboxRegularMail.ResumeLayout(False)
        Me.grpboxRegularMail.PerformLayout()
        CType(Me.numupdwnDonated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numupdwnAdopted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numupdwnAddedToDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents numupdwnDonated As NumericUpDown
    Friend WithEvents numupdwnAdopted As NumericUpDown
    Friend WithEvents numupdwnAddedToDatabase As NumericUpDown
    Friend WithEvents chkboxDonated As CheckBox
    Friend WithEvents chkboxAdopted As CheckBox
    Friend WithEvents chkboxAddedToDatabase As CheckBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents lblMadeADonation As Label
    Friend WithEvents lblAdoptedAnAnimal As Label
    Friend WithEvents lblAddedToDatabase As Label
    Friend WithEvents grpboxRegularMail As GroupBox
    Friend WithEvents rbAllGoodEmail As RadioButton
    Friend WithEvents rbInvalidEmailFormat As RadioButton
    Friend WithEvents rbNoEmailAddress As RadioButton
    Friend WithEvents rbAllGoodMail As RadioButton
    Friend WithEvents rbNotOnMailList As RadioButton
    Friend WithEvents rbIncompleteAddress As RadioButton
    Friend WithEvents lblGo As Label
End Class
