<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Volunteer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1Volunteer))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.chklstboxSpecialInterests = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblDateInactive = New System.Windows.Forms.Label()
        Me.dtpDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.lblDateActive = New System.Windows.Forms.Label()
        Me.dtpDateActive = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbInactive = New System.Windows.Forms.RadioButton()
        Me.rbActive = New System.Windows.Forms.RadioButton()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(628, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 592)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.SystemColors.Control
        Me.pnCenterContent.Controls.Add(Me.chklstboxSpecialInterests)
        Me.pnCenterContent.Controls.Add(Me.Label3)
        Me.pnCenterContent.Controls.Add(Me.lblNotes)
        Me.pnCenterContent.Controls.Add(Me.TxtboxNotes)
        Me.pnCenterContent.Controls.Add(Me.lblDateInactive)
        Me.pnCenterContent.Controls.Add(Me.dtpDateInactive)
        Me.pnCenterContent.Controls.Add(Me.lblDateActive)
        Me.pnCenterContent.Controls.Add(Me.dtpDateActive)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Controls.Add(Me.rbInactive)
        Me.pnCenterContent.Controls.Add(Me.rbActive)
        Me.pnCenterContent.Location = New System.Drawing.Point(171, 103)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(916, 464)
        Me.pnCenterContent.TabIndex = 5
        '
        'chklstboxSpecialInterests
        '
        Me.chklstboxSpecialInterests.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chklstboxSpecialInterests.CheckOnClick = True
        Me.chklstboxSpecialInterests.FormattingEnabled = True
        Me.chklstboxSpecialInterests.Location = New System.Drawing.Point(341, 11)
        Me.chklstboxSpecialInterests.Margin = New System.Windows.Forms.Padding(4)
        Me.chklstboxSpecialInterests.Name = "chklstboxSpecialInterests"
        Me.chklstboxSpecialInterests.Size = New System.Drawing.Size(216, 174)
        Me.chklstboxSpecialInterests.TabIndex = 236
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(243, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 17)
        Me.Label3.TabIndex = 237
        Me.Label3.Text = "Assignments"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNotes
        '
        Me.lblNotes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(112, 338)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(224, 51)
        Me.lblNotes.TabIndex = 89
        Me.lblNotes.Text = "Notes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(include days and hours available," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "special talents, etc.)"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtboxNotes.Location = New System.Drawing.Point(343, 335)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(556, 112)
        Me.TxtboxNotes.TabIndex = 235
        '
        'lblDateInactive
        '
        Me.lblDateInactive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDateInactive.AutoSize = True
        Me.lblDateInactive.Location = New System.Drawing.Point(231, 294)
        Me.lblDateInactive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateInactive.Name = "lblDateInactive"
        Me.lblDateInactive.Size = New System.Drawing.Size(90, 17)
        Me.lblDateInactive.TabIndex = 88
        Me.lblDateInactive.Text = "Date Inactive"
        Me.lblDateInactive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDateInactive
        '
        Me.dtpDateInactive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dtpDateInactive.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateInactive.Location = New System.Drawing.Point(343, 290)
        Me.dtpDateInactive.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDateInactive.Name = "dtpDateInactive"
        Me.dtpDateInactive.Size = New System.Drawing.Size(147, 22)
        Me.dtpDateInactive.TabIndex = 234
        '
        'lblDateActive
        '
        Me.lblDateActive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDateActive.AutoSize = True
        Me.lblDateActive.Location = New System.Drawing.Point(240, 252)
        Me.lblDateActive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateActive.Name = "lblDateActive"
        Me.lblDateActive.Size = New System.Drawing.Size(85, 17)
        Me.lblDateActive.TabIndex = 87
        Me.lblDateActive.Text = "Date Active*"
        Me.lblDateActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDateActive
        '
        Me.dtpDateActive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dtpDateActive.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateActive.Location = New System.Drawing.Point(343, 247)
        Me.dtpDateActive.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDateActive.Name = "dtpDateActive"
        Me.dtpDateActive.Size = New System.Drawing.Size(147, 22)
        Me.dtpDateActive.TabIndex = 233
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(213, 206)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 17)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Active / Inactive"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbInactive
        '
        Me.rbInactive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbInactive.AutoSize = True
        Me.rbInactive.Location = New System.Drawing.Point(457, 202)
        Me.rbInactive.Margin = New System.Windows.Forms.Padding(4)
        Me.rbInactive.Name = "rbInactive"
        Me.rbInactive.Size = New System.Drawing.Size(77, 21)
        Me.rbInactive.TabIndex = 232
        Me.rbInactive.TabStop = True
        Me.rbInactive.Text = "Inactive"
        Me.rbInactive.UseVisualStyleBackColor = True
        '
        'rbActive
        '
        Me.rbActive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbActive.AutoSize = True
        Me.rbActive.Location = New System.Drawing.Point(343, 202)
        Me.rbActive.Margin = New System.Windows.Forms.Padding(4)
        Me.rbActive.Name = "rbActive"
        Me.rbActive.Size = New System.Drawing.Size(67, 21)
        Me.rbActive.TabIndex = 231
        Me.rbActive.TabStop = True
        Me.rbActive.Text = "Active"
        Me.rbActive.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(965, 579)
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
        Me.BtnSave.Location = New System.Drawing.Point(1077, 579)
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
        Me.BtnClose.Location = New System.Drawing.Point(1189, 579)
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
        Me.picboxPhoto.Location = New System.Drawing.Point(1095, 9)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 147
        Me.picboxPhoto.TabStop = False
        '
        'Frm1Volunteer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1303, 622)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1Volunteer"
        Me.Text = "Frm1Volunteer"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblObjectIdentification As System.Windows.Forms.Label
    Friend WithEvents pnCenterContent As System.Windows.Forms.Panel
    Friend WithEvents rbActive As System.Windows.Forms.RadioButton
    Friend WithEvents rbInactive As System.Windows.Forms.RadioButton
    Friend WithEvents dtpDateActive As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDateInactive As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtboxNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblDateInactive As System.Windows.Forms.Label
    Friend WithEvents lblDateActive As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chklstboxSpecialInterests As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents picboxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
End Class
