<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MembershipDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MembershipDetails))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.grpboxTypes = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.dtpExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.chkboxInKind = New System.Windows.Forms.CheckBox()
        Me.chkboxElectronic = New System.Windows.Forms.CheckBox()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpReceivedDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblDonationAmount = New System.Windows.Forms.Label()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        Me.grpboxTypes.SuspendLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 533)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.grpboxTypes)
        Me.pnCenterContent.Controls.Add(Me.dtpExpirationDate)
        Me.pnCenterContent.Controls.Add(Me.chkboxInKind)
        Me.pnCenterContent.Controls.Add(Me.chkboxElectronic)
        Me.pnCenterContent.Controls.Add(Me.TxtboxNotes)
        Me.pnCenterContent.Controls.Add(Me.lblNotes)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Controls.Add(Me.dtpReceivedDate)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAmount)
        Me.pnCenterContent.Controls.Add(Me.lblDonationAmount)
        Me.pnCenterContent.Controls.Add(Me.lblDonationDate)
        Me.pnCenterContent.Location = New System.Drawing.Point(108, 100)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(946, 401)
        Me.pnCenterContent.TabIndex = 5
        '
        'grpboxTypes
        '
        Me.grpboxTypes.Controls.Add(Me.RadioButton1)
        Me.grpboxTypes.Controls.Add(Me.RadioButton2)
        Me.grpboxTypes.Controls.Add(Me.RadioButton3)
        Me.grpboxTypes.Controls.Add(Me.RadioButton4)
        Me.grpboxTypes.Controls.Add(Me.RadioButton5)
        Me.grpboxTypes.Location = New System.Drawing.Point(701, 26)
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
        'dtpExpirationDate
        '
        Me.dtpExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpirationDate.Location = New System.Drawing.Point(336, 231)
        Me.dtpExpirationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpirationDate.Name = "dtpExpirationDate"
        Me.dtpExpirationDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpExpirationDate.TabIndex = 192
        '
        'chkboxInKind
        '
        Me.chkboxInKind.AutoSize = True
        Me.chkboxInKind.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxInKind.Location = New System.Drawing.Point(275, 181)
        Me.chkboxInKind.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxInKind.Name = "chkboxInKind"
        Me.chkboxInKind.Size = New System.Drawing.Size(73, 21)
        Me.chkboxInKind.TabIndex = 190
        Me.chkboxInKind.Text = "In Kind"
        '
        'chkboxElectronic
        '
        Me.chkboxElectronic.AutoSize = True
        Me.chkboxElectronic.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxElectronic.Location = New System.Drawing.Point(256, 123)
        Me.chkboxElectronic.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxElectronic.Name = "chkboxElectronic"
        Me.chkboxElectronic.Size = New System.Drawing.Size(92, 21)
        Me.chkboxElectronic.TabIndex = 189
        Me.chkboxElectronic.Text = "Electronic"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(335, 279)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(553, 96)
        Me.TxtboxNotes.TabIndex = 188
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(276, 283)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(45, 17)
        Me.lblNotes.TabIndex = 187
        Me.lblNotes.Text = "Notes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 236)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 17)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "New Membership Expiration Date*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpReceivedDate
        '
        Me.dtpReceivedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReceivedDate.Location = New System.Drawing.Point(336, 18)
        Me.dtpReceivedDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpReceivedDate.Name = "dtpReceivedDate"
        Me.dtpReceivedDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpReceivedDate.TabIndex = 185
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(336, 78)
        Me.TxtboxAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(72, 22)
        Me.TxtboxAmount.TabIndex = 182
        '
        'lblDonationAmount
        '
        Me.lblDonationAmount.AutoSize = True
        Me.lblDonationAmount.Location = New System.Drawing.Point(265, 81)
        Me.lblDonationAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationAmount.Name = "lblDonationAmount"
        Me.lblDonationAmount.Size = New System.Drawing.Size(56, 17)
        Me.lblDonationAmount.TabIndex = 183
        Me.lblDonationAmount.Text = "Amount"
        Me.lblDonationAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.Location = New System.Drawing.Point(189, 26)
        Me.lblDonationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Size = New System.Drawing.Size(129, 17)
        Me.lblDonationDate.TabIndex = 184
        Me.lblDonationDate.Text = "Fee Received Date"
        Me.lblDonationDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(851, 523)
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
        Me.BtnSave.Location = New System.Drawing.Point(1067, 523)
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
        Me.BtnClose.Location = New System.Drawing.Point(1175, 523)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1062, 11)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(207, 164)
        Me.picboxPhoto.TabIndex = 146
        Me.picboxPhoto.TabStop = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(959, 523)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 147
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1MembershipDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1286, 567)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MembershipDetails"
        Me.Text = "Frm1MembershipDetails"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        Me.grpboxTypes.ResumeLayout(False)
        Me.grpboxTypes.PerformLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents dtpExpirationDate As DateTimePicker
    Friend WithEvents chkboxInKind As CheckBox
    Friend WithEvents chkboxElectronic As CheckBox
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpReceivedDate As DateTimePicker
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents lblDonationAmount As Label
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents grpboxTypes As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents BtnHelp As Button
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnDelete As Button
End Class
