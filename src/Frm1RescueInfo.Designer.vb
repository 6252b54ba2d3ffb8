Imports System.Windows
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1RescueInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1RescueInfo))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lnklblPetfinder = New System.Windows.Forms.LinkLabel()
        Me.lnklblTwitter = New System.Windows.Forms.LinkLabel()
        Me.lnklblFacebook = New System.Windows.Forms.LinkLabel()
        Me.lnklblWebsite = New System.Windows.Forms.LinkLabel()
        Me.TxtboxTwitter = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtboxEmail = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtboxTaxIDNo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtboxPhone = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtboxPetfinderID = New System.Windows.Forms.TextBox()
        Me.lblPetfinderID = New System.Windows.Forms.Label()
        Me.TxtboxZip = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtboxPetfinder = New System.Windows.Forms.TextBox()
        Me.lblPetfinderURL = New System.Windows.Forms.Label()
        Me.TxtboxFacebook = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtboxWebsite = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtboxState = New System.Windows.Forms.TextBox()
        Me.TxtboxCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.TxtboxStreet = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtboxRescueName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicboxAttachments = New System.Windows.Forms.PictureBox()
        Me.lblState = New System.Windows.Forms.Label()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(3, 495)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lnklblPetfinder
        '
        Me.lnklblPetfinder.AutoSize = True
        Me.lnklblPetfinder.Location = New System.Drawing.Point(981, 328)
        Me.lnklblPetfinder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnklblPetfinder.Name = "lnklblPetfinder"
        Me.lnklblPetfinder.Size = New System.Drawing.Size(104, 17)
        Me.lnklblPetfinder.TabIndex = 126
        Me.lnklblPetfinder.TabStop = True
        Me.lnklblPetfinder.Text = "Go to Petfinder"
        '
        'lnklblTwitter
        '
        Me.lnklblTwitter.AutoSize = True
        Me.lnklblTwitter.Location = New System.Drawing.Point(981, 283)
        Me.lnklblTwitter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnklblTwitter.Name = "lnklblTwitter"
        Me.lnklblTwitter.Size = New System.Drawing.Size(89, 17)
        Me.lnklblTwitter.TabIndex = 125
        Me.lnklblTwitter.TabStop = True
        Me.lnklblTwitter.Text = "Go to Twitter"
        '
        'lnklblFacebook
        '
        Me.lnklblFacebook.AutoSize = True
        Me.lnklblFacebook.Location = New System.Drawing.Point(981, 235)
        Me.lnklblFacebook.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnklblFacebook.Name = "lnklblFacebook"
        Me.lnklblFacebook.Size = New System.Drawing.Size(109, 17)
        Me.lnklblFacebook.TabIndex = 124
        Me.lnklblFacebook.TabStop = True
        Me.lnklblFacebook.Text = "Go to Facebook"
        '
        'lnklblWebsite
        '
        Me.lnklblWebsite.AutoSize = True
        Me.lnklblWebsite.Location = New System.Drawing.Point(981, 185)
        Me.lnklblWebsite.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnklblWebsite.Name = "lnklblWebsite"
        Me.lnklblWebsite.Size = New System.Drawing.Size(94, 17)
        Me.lnklblWebsite.TabIndex = 123
        Me.lnklblWebsite.TabStop = True
        Me.lnklblWebsite.Text = "Go to website"
        '
        'TxtboxTwitter
        '
        Me.TxtboxTwitter.Location = New System.Drawing.Point(651, 280)
        Me.TxtboxTwitter.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxTwitter.Name = "TxtboxTwitter"
        Me.TxtboxTwitter.Size = New System.Drawing.Size(305, 22)
        Me.TxtboxTwitter.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(559, 283)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 17)
        Me.Label13.TabIndex = 122
        Me.Label13.Text = "Twitter URL"
        '
        'TxtboxEmail
        '
        Me.TxtboxEmail.Location = New System.Drawing.Point(655, 134)
        Me.TxtboxEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxEmail.Name = "TxtboxEmail"
        Me.TxtboxEmail.Size = New System.Drawing.Size(301, 22)
        Me.TxtboxEmail.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(602, 135)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 17)
        Me.Label12.TabIndex = 120
        Me.Label12.Text = "Email"
        '
        'TxtboxTaxIDNo
        '
        Me.TxtboxTaxIDNo.Location = New System.Drawing.Point(241, 425)
        Me.TxtboxTaxIDNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxTaxIDNo.Name = "TxtboxTaxIDNo"
        Me.TxtboxTaxIDNo.Size = New System.Drawing.Size(180, 22)
        Me.TxtboxTaxIDNo.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(161, 425)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 17)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "Tax ID No"
        '
        'TxtboxPhone
        '
        Me.TxtboxPhone.Location = New System.Drawing.Point(241, 374)
        Me.TxtboxPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPhone.Name = "TxtboxPhone"
        Me.TxtboxPhone.Size = New System.Drawing.Size(139, 22)
        Me.TxtboxPhone.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(182, 377)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 17)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "Phone"
        '
        'TxtboxPetfinderID
        '
        Me.TxtboxPetfinderID.Location = New System.Drawing.Point(651, 380)
        Me.TxtboxPetfinderID.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPetfinderID.Name = "TxtboxPetfinderID"
        Me.TxtboxPetfinderID.Size = New System.Drawing.Size(80, 22)
        Me.TxtboxPetfinderID.TabIndex = 12
        '
        'lblPetfinderID
        '
        Me.lblPetfinderID.AutoSize = True
        Me.lblPetfinderID.Location = New System.Drawing.Point(486, 383)
        Me.lblPetfinderID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPetfinderID.Name = "lblPetfinderID"
        Me.lblPetfinderID.Size = New System.Drawing.Size(152, 17)
        Me.lblPetfinderID.TabIndex = 117
        Me.lblPetfinderID.Text = "ID for Petfinder Upload"
        '
        'TxtboxZip
        '
        Me.TxtboxZip.Location = New System.Drawing.Point(241, 327)
        Me.TxtboxZip.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxZip.Name = "TxtboxZip"
        Me.TxtboxZip.Size = New System.Drawing.Size(101, 22)
        Me.TxtboxZip.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(203, 329)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 17)
        Me.Label9.TabIndex = 116
        Me.Label9.Text = "Zip"
        '
        'TxtboxPetfinder
        '
        Me.TxtboxPetfinder.Location = New System.Drawing.Point(651, 328)
        Me.TxtboxPetfinder.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPetfinder.Name = "TxtboxPetfinder"
        Me.TxtboxPetfinder.Size = New System.Drawing.Size(305, 22)
        Me.TxtboxPetfinder.TabIndex = 11
        '
        'lblPetfinderURL
        '
        Me.lblPetfinderURL.AutoSize = True
        Me.lblPetfinderURL.Location = New System.Drawing.Point(546, 333)
        Me.lblPetfinderURL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPetfinderURL.Name = "lblPetfinderURL"
        Me.lblPetfinderURL.Size = New System.Drawing.Size(97, 17)
        Me.lblPetfinderURL.TabIndex = 115
        Me.lblPetfinderURL.Text = "Petfinder URL"
        '
        'TxtboxFacebook
        '
        Me.TxtboxFacebook.Location = New System.Drawing.Point(651, 228)
        Me.TxtboxFacebook.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxFacebook.Name = "TxtboxFacebook"
        Me.TxtboxFacebook.Size = New System.Drawing.Size(305, 22)
        Me.TxtboxFacebook.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(538, 237)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 17)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "Facebook URL"
        '
        'TxtboxWebsite
        '
        Me.TxtboxWebsite.Location = New System.Drawing.Point(653, 180)
        Me.TxtboxWebsite.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxWebsite.Name = "TxtboxWebsite"
        Me.TxtboxWebsite.Size = New System.Drawing.Size(304, 22)
        Me.TxtboxWebsite.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(550, 183)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 17)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Website URL"
        '
        'TxtboxState
        '
        Me.TxtboxState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtboxState.Location = New System.Drawing.Point(241, 279)
        Me.TxtboxState.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxState.Name = "TxtboxState"
        Me.TxtboxState.Size = New System.Drawing.Size(41, 22)
        Me.TxtboxState.TabIndex = 3
        '
        'TxtboxCity
        '
        Me.TxtboxCity.Location = New System.Drawing.Point(241, 231)
        Me.TxtboxCity.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxCity.Name = "TxtboxCity"
        Me.TxtboxCity.Size = New System.Drawing.Size(257, 22)
        Me.TxtboxCity.TabIndex = 2
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(201, 232)
        Me.lblCity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(31, 17)
        Me.lblCity.TabIndex = 111
        Me.lblCity.Text = "City"
        '
        'TxtboxStreet
        '
        Me.TxtboxStreet.Location = New System.Drawing.Point(241, 184)
        Me.TxtboxStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxStreet.Name = "TxtboxStreet"
        Me.TxtboxStreet.Size = New System.Drawing.Size(257, 22)
        Me.TxtboxStreet.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(186, 187)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 17)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Street"
        '
        'TxtboxRescueName
        '
        Me.TxtboxRescueName.Location = New System.Drawing.Point(241, 130)
        Me.TxtboxRescueName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxRescueName.Name = "TxtboxRescueName"
        Me.TxtboxRescueName.Size = New System.Drawing.Size(257, 22)
        Me.TxtboxRescueName.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(103, 136)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(130, 17)
        Me.lblName.TabIndex = 109
        Me.lblName.Text = "Organization Name"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(919, 484)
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
        Me.BtnSave.Location = New System.Drawing.Point(1029, 484)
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
        Me.BtnClose.Location = New System.Drawing.Point(1139, 484)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'PicboxAttachments
        '
        Me.PicboxAttachments.BackgroundImage = CType(resources.GetObject("PicboxAttachments.BackgroundImage"), System.Drawing.Image)
        Me.PicboxAttachments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicboxAttachments.Location = New System.Drawing.Point(1006, 80)
        Me.PicboxAttachments.Margin = New System.Windows.Forms.Padding(4)
        Me.PicboxAttachments.Name = "PicboxAttachments"
        Me.PicboxAttachments.Size = New System.Drawing.Size(40, 37)
        Me.PicboxAttachments.TabIndex = 133
        Me.PicboxAttachments.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicboxAttachments, "Photos, Documents, etc.")
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(123, 268)
        Me.lblState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(108, 34)
        Me.lblState.TabIndex = 134
        Me.lblState.Text = "State, Province," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Locality*"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm1RescueInfo
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1252, 527)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.PicboxAttachments)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lnklblPetfinder)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lnklblTwitter)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lnklblFacebook)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lnklblWebsite)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TxtboxTwitter)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtboxEmail)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtboxRescueName)
        Me.Controls.Add(Me.TxtboxTaxIDNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtboxStreet)
        Me.Controls.Add(Me.TxtboxPhone)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtboxCity)
        Me.Controls.Add(Me.TxtboxPetfinderID)
        Me.Controls.Add(Me.lblPetfinderID)
        Me.Controls.Add(Me.TxtboxState)
        Me.Controls.Add(Me.TxtboxZip)
        Me.Controls.Add(Me.TxtboxWebsite)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtboxPetfinder)
        Me.Controls.Add(Me.TxtboxFacebook)
        Me.Controls.Add(Me.lblPetfinderURL)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1RescueInfo"
        Me.Text = "Frm1RescueInfo"
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lnklblPetfinder As LinkLabel
    Friend WithEvents lnklblTwitter As LinkLabel
    Friend WithEvents lnklblFacebook As LinkLabel
    Friend WithEvents lnklblWebsite As LinkLabel
    Friend WithEvents TxtboxTwitter As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TxtboxEmail As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtboxTaxIDNo As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TxtboxPhone As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtboxPetfinderID As TextBox
    Friend WithEvents lblPetfinderID As Label
    Friend WithEvents TxtboxZip As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtboxPetfinder As TextBox
    Friend WithEvents lblPetfinderURL As Label
    Friend WithEvents TxtboxFacebook As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtboxWebsite As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtboxState As TextBox
    Friend WithEvents TxtboxCity As TextBox
    Friend WithEvents lblCity As Label
    Friend WithEvents TxtboxStreet As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtboxRescueName As TextBox
    Friend WithEvents lblName As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents PicboxAttachments As PictureBox
    Friend WithEvents lblState As Label
End Class
