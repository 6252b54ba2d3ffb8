<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventOther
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1EventOther))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.grpboxOtherContribution = New System.Windows.Forms.GroupBox()
        Me.rbRaffle = New System.Windows.Forms.RadioButton()
        Me.rbAuction = New System.Windows.Forms.RadioButton()
        Me.rbVendor = New System.Windows.Forms.RadioButton()
        Me.rbSupplier = New System.Windows.Forms.RadioButton()
        Me.rbOther = New System.Windows.Forms.RadioButton()
        Me.rbVolunteer = New System.Windows.Forms.RadioButton()
        Me.dtpDonationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAmountExplanation = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lblDonationDate = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnDelete = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCenterContent.SuspendLayout()
        Me.grpboxOtherContribution.SuspendLayout()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 598)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventName.Location = New System.Drawing.Point(635, 48)
        Me.lblEventName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(114, 25)
        Me.lblEventName.TabIndex = 181
        Me.lblEventName.Text = "event name"
        Me.lblEventName.UseMnemonic = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(906, 587)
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
        Me.BtnSave.Location = New System.Drawing.Point(1124, 587)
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
        Me.BtnClose.Location = New System.Drawing.Point(1233, 587)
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
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1137, 7)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(207, 164)
        Me.picboxPhoto.TabIndex = 186
        Me.picboxPhoto.TabStop = False
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.grpboxOtherContribution)
        Me.pnCenterContent.Controls.Add(Me.dtpDonationDate)
        Me.pnCenterContent.Controls.Add(Me.lblAmountExplanation)
        Me.pnCenterContent.Controls.Add(Me.TxtboxNotes)
        Me.pnCenterContent.Controls.Add(Me.lblNotes)
        Me.pnCenterContent.Controls.Add(Me.lblDonationDate)
        Me.pnCenterContent.Controls.Add(Me.lblAmount)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAmount)
        Me.pnCenterContent.Location = New System.Drawing.Point(157, 112)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(975, 464)
        Me.pnCenterContent.TabIndex = 185
        '
        'grpboxOtherContribution
        '
        Me.grpboxOtherContribution.Controls.Add(Me.rbRaffle)
        Me.grpboxOtherContribution.Controls.Add(Me.rbAuction)
        Me.grpboxOtherContribution.Controls.Add(Me.rbVendor)
        Me.grpboxOtherContribution.Controls.Add(Me.rbSupplier)
        Me.grpboxOtherContribution.Controls.Add(Me.rbOther)
        Me.grpboxOtherContribution.Controls.Add(Me.rbVolunteer)
        Me.grpboxOtherContribution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxOtherContribution.Location = New System.Drawing.Point(59, 53)
        Me.grpboxOtherContribution.Margin = New System.Windows.Forms.Padding(4)
        Me.grpboxOtherContribution.Name = "grpboxOtherContribution"
        Me.grpboxOtherContribution.Padding = New System.Windows.Forms.Padding(4)
        Me.grpboxOtherContribution.Size = New System.Drawing.Size(853, 80)
        Me.grpboxOtherContribution.TabIndex = 187
        Me.grpboxOtherContribution.TabStop = False
        Me.grpboxOtherContribution.Text = "Other Contributor*"
        '
        'rbRaffle
        '
        Me.rbRaffle.AutoSize = True
        Me.rbRaffle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRaffle.Location = New System.Drawing.Point(476, 34)
        Me.rbRaffle.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRaffle.Name = "rbRaffle"
        Me.rbRaffle.Size = New System.Drawing.Size(251, 21)
        Me.rbRaffle.TabIndex = 194
        Me.rbRaffle.Text = "Raffle, Door, or Other Prize Winner"
        Me.rbRaffle.UseVisualStyleBackColor = True
        '
        'rbAuction
        '
        Me.rbAuction.AutoSize = True
        Me.rbAuction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAuction.Location = New System.Drawing.Point(324, 34)
        Me.rbAuction.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAuction.Name = "rbAuction"
        Me.rbAuction.Size = New System.Drawing.Size(125, 21)
        Me.rbAuction.TabIndex = 193
        Me.rbAuction.Text = "Auction Winner"
        Me.rbAuction.UseVisualStyleBackColor = True
        '
        'rbVendor
        '
        Me.rbVendor.AutoSize = True
        Me.rbVendor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbVendor.Location = New System.Drawing.Point(120, 34)
        Me.rbVendor.Margin = New System.Windows.Forms.Padding(4)
        Me.rbVendor.Name = "rbVendor"
        Me.rbVendor.Size = New System.Drawing.Size(75, 21)
        Me.rbVendor.TabIndex = 192
        Me.rbVendor.Text = "Vendor"
        Me.rbVendor.UseVisualStyleBackColor = True
        '
        'rbSupplier
        '
        Me.rbSupplier.AutoSize = True
        Me.rbSupplier.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSupplier.Location = New System.Drawing.Point(217, 34)
        Me.rbSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSupplier.Name = "rbSupplier"
        Me.rbSupplier.Size = New System.Drawing.Size(81, 21)
        Me.rbSupplier.TabIndex = 191
        Me.rbSupplier.Text = "Supplier"
        Me.rbSupplier.UseVisualStyleBackColor = True
        '
        'rbOther
        '
        Me.rbOther.AutoSize = True
        Me.rbOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOther.Location = New System.Drawing.Point(756, 34)
        Me.rbOther.Margin = New System.Windows.Forms.Padding(4)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Size = New System.Drawing.Size(65, 21)
        Me.rbOther.TabIndex = 190
        Me.rbOther.Text = "Other"
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'rbVolunteer
        '
        Me.rbVolunteer.AutoSize = True
        Me.rbVolunteer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbVolunteer.Location = New System.Drawing.Point(5, 34)
        Me.rbVolunteer.Margin = New System.Windows.Forms.Padding(4)
        Me.rbVolunteer.Name = "rbVolunteer"
        Me.rbVolunteer.Size = New System.Drawing.Size(90, 21)
        Me.rbVolunteer.TabIndex = 189
        Me.rbVolunteer.Text = "Volunteer"
        Me.rbVolunteer.UseVisualStyleBackColor = True
        '
        'dtpDonationDate
        '
        Me.dtpDonationDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dtpDonationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDonationDate.Location = New System.Drawing.Point(234, 159)
        Me.dtpDonationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDonationDate.Name = "dtpDonationDate"
        Me.dtpDonationDate.Size = New System.Drawing.Size(135, 22)
        Me.dtpDonationDate.TabIndex = 204
        '
        'lblAmountExplanation
        '
        Me.lblAmountExplanation.AutoSize = True
        Me.lblAmountExplanation.Location = New System.Drawing.Point(371, 214)
        Me.lblAmountExplanation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmountExplanation.Name = "lblAmountExplanation"
        Me.lblAmountExplanation.Size = New System.Drawing.Size(227, 17)
        Me.lblAmountExplanation.TabIndex = 203
        Me.lblAmountExplanation.Text = "Amount Explanation; set at runtime"
        Me.lblAmountExplanation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(234, 267)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(663, 146)
        Me.TxtboxNotes.TabIndex = 201
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotes.Location = New System.Drawing.Point(158, 271)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(50, 17)
        Me.lblNotes.TabIndex = 202
        Me.lblNotes.Text = "Notes*"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDonationDate
        '
        Me.lblDonationDate.AutoSize = True
        Me.lblDonationDate.Location = New System.Drawing.Point(165, 161)
        Me.lblDonationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationDate.Name = "lblDonationDate"
        Me.lblDonationDate.Size = New System.Drawing.Size(38, 17)
        Me.lblDonationDate.TabIndex = 200
        Me.lblDonationDate.Text = "Date"
        Me.lblDonationDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(147, 214)
        Me.lblAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(56, 17)
        Me.lblAmount.TabIndex = 198
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(234, 210)
        Me.TxtboxAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        Me.TxtboxAmount.Size = New System.Drawing.Size(115, 22)
        Me.TxtboxAmount.TabIndex = 197
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1015, 587)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 187
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1EventOther
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblEventName)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1EventOther"
        Me.Text = "Frm1EventOther"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        Me.grpboxOtherContribution.ResumeLayout(False)
        Me.grpboxOtherContribution.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblEventName As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents lblDonationDate As Label
    Friend WithEvents lblAmount As Label
    Friend WithEvents TxtboxAmount As TextBox
    Friend WithEvents dtpDonationDate As DateTimePicker
    Friend WithEvents grpboxOtherContribution As GroupBox
    Friend WithEvents rbRaffle As RadioButton
    Friend WithEvents rbAuction As RadioButton
    Friend WithEvents rbVendor As RadioButton
    Friend WithEvents rbSupplier As RadioButton
    Friend WithEvents rbOther As RadioButton
    Friend WithEvents rbVolunteer As RadioButton
    Friend WithEvents lblAmountExplanation As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnDelete As Button
End Class
