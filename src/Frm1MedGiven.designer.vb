<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1MedGiven
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MedGiven))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.chkboxAddToSavedMeds = New System.Windows.Forms.CheckBox()
        Me.chkboxOtherMed = New System.Windows.Forms.CheckBox()
        Me.TxtboxOtherMed = New System.Windows.Forms.TextBox()
        Me.lstboxMedicines = New System.Windows.Forms.ListBox()
        Me.dtpDateGiven = New System.Windows.Forms.DateTimePicker()
        Me.TxtboxAdministeredBy = New System.Windows.Forms.TextBox()
        Me.lblPersonAdministering = New System.Windows.Forms.Label()
        Me.lblDateGiven = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lblDosage = New System.Windows.Forms.Label()
        Me.lblMedicine = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.TxtboxDosage = New System.Windows.Forms.TextBox()
        Me.lblPrescription = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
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
        Me.lblMessage.Location = New System.Drawing.Point(21, 559)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'chkboxAddToSavedMeds
        '
        Me.chkboxAddToSavedMeds.AutoSize = True
        Me.chkboxAddToSavedMeds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxAddToSavedMeds.Location = New System.Drawing.Point(632, 267)
        Me.chkboxAddToSavedMeds.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxAddToSavedMeds.Name = "chkboxAddToSavedMeds"
        Me.chkboxAddToSavedMeds.Size = New System.Drawing.Size(153, 21)
        Me.chkboxAddToSavedMeds.TabIndex = 331
        Me.chkboxAddToSavedMeds.TabStop = False
        Me.chkboxAddToSavedMeds.Text = "Add to Saved Meds"
        Me.chkboxAddToSavedMeds.UseVisualStyleBackColor = True
        '
        'chkboxOtherMed
        '
        Me.chkboxOtherMed.AutoSize = True
        Me.chkboxOtherMed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOtherMed.Location = New System.Drawing.Point(330, 272)
        Me.chkboxOtherMed.Margin = New System.Windows.Forms.Padding(4)
        Me.chkboxOtherMed.Name = "chkboxOtherMed"
        Me.chkboxOtherMed.Size = New System.Drawing.Size(97, 21)
        Me.chkboxOtherMed.TabIndex = 2
        Me.chkboxOtherMed.TabStop = False
        Me.chkboxOtherMed.Text = "Other Med"
        Me.chkboxOtherMed.UseVisualStyleBackColor = True
        '
        'TxtboxOtherMed
        '
        Me.TxtboxOtherMed.Location = New System.Drawing.Point(449, 266)
        Me.TxtboxOtherMed.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxOtherMed.Name = "TxtboxOtherMed"
        Me.TxtboxOtherMed.Size = New System.Drawing.Size(152, 22)
        Me.TxtboxOtherMed.TabIndex = 3
        '
        'lstboxMedicines
        '
        Me.lstboxMedicines.FormattingEnabled = True
        Me.lstboxMedicines.ItemHeight = 16
        Me.lstboxMedicines.Location = New System.Drawing.Point(449, 162)
        Me.lstboxMedicines.Margin = New System.Windows.Forms.Padding(4)
        Me.lstboxMedicines.Name = "lstboxMedicines"
        Me.lstboxMedicines.Size = New System.Drawing.Size(237, 84)
        Me.lstboxMedicines.TabIndex = 1
        '
        'dtpDateGiven
        '
        Me.dtpDateGiven.Location = New System.Drawing.Point(448, 117)
        Me.dtpDateGiven.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpDateGiven.Name = "dtpDateGiven"
        Me.dtpDateGiven.Size = New System.Drawing.Size(265, 22)
        Me.dtpDateGiven.TabIndex = 0
        Me.dtpDateGiven.Value = New Date(2019, 8, 1, 0, 0, 0, 0)
        '
        'TxtboxAdministeredBy
        '
        Me.TxtboxAdministeredBy.Location = New System.Drawing.Point(448, 380)
        Me.TxtboxAdministeredBy.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAdministeredBy.Name = "TxtboxAdministeredBy"
        Me.TxtboxAdministeredBy.Size = New System.Drawing.Size(380, 22)
        Me.TxtboxAdministeredBy.TabIndex = 5
        '
        'lblPersonAdministering
        '
        Me.lblPersonAdministering.AutoSize = True
        Me.lblPersonAdministering.Location = New System.Drawing.Point(296, 379)
        Me.lblPersonAdministering.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPersonAdministering.Name = "lblPersonAdministering"
        Me.lblPersonAdministering.Size = New System.Drawing.Size(147, 17)
        Me.lblPersonAdministering.TabIndex = 13
        Me.lblPersonAdministering.Text = "Person Administering*"
        '
        'lblDateGiven
        '
        Me.lblDateGiven.AutoSize = True
        Me.lblDateGiven.Location = New System.Drawing.Point(350, 123)
        Me.lblDateGiven.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateGiven.Name = "lblDateGiven"
        Me.lblDateGiven.Size = New System.Drawing.Size(84, 17)
        Me.lblDateGiven.TabIndex = 8
        Me.lblDateGiven.Text = "Date Given*"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(396, 441)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(45, 17)
        Me.lblNotes.TabIndex = 6
        Me.lblNotes.Text = "Notes"
        '
        'lblDosage
        '
        Me.lblDosage.AutoSize = True
        Me.lblDosage.Location = New System.Drawing.Point(376, 324)
        Me.lblDosage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDosage.Name = "lblDosage"
        Me.lblDosage.Size = New System.Drawing.Size(62, 17)
        Me.lblDosage.TabIndex = 5
        Me.lblDosage.Text = "Dosage*"
        '
        'lblMedicine
        '
        Me.lblMedicine.AutoSize = True
        Me.lblMedicine.Location = New System.Drawing.Point(370, 167)
        Me.lblMedicine.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMedicine.Name = "lblMedicine"
        Me.lblMedicine.Size = New System.Drawing.Size(69, 17)
        Me.lblMedicine.TabIndex = 0
        Me.lblMedicine.Text = "Medicine*"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(448, 439)
        Me.TxtboxNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(392, 46)
        Me.TxtboxNotes.TabIndex = 6
        '
        'TxtboxDosage
        '
        Me.TxtboxDosage.Location = New System.Drawing.Point(448, 321)
        Me.TxtboxDosage.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxDosage.Name = "TxtboxDosage"
        Me.TxtboxDosage.Size = New System.Drawing.Size(380, 22)
        Me.TxtboxDosage.TabIndex = 4
        '
        'lblPrescription
        '
        Me.lblPrescription.AutoSize = True
        Me.lblPrescription.Location = New System.Drawing.Point(1020, 610)
        Me.lblPrescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrescription.Name = "lblPrescription"
        Me.lblPrescription.Size = New System.Drawing.Size(0, 17)
        Me.lblPrescription.TabIndex = 15
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(822, 545)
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
        Me.BtnSave.Location = New System.Drawing.Point(1040, 545)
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
        Me.BtnClose.Location = New System.Drawing.Point(1146, 545)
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
        Me.picboxPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1050, 11)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 11
        Me.picboxPhoto.TabStop = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(934, 545)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 145
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1MedGiven
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1263, 592)
        Me.Controls.Add(Me.chkboxAddToSavedMeds)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.chkboxOtherMed)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.TxtboxOtherMed)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lstboxMedicines)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.dtpDateGiven)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.TxtboxAdministeredBy)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblPersonAdministering)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblDateGiven)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblDosage)
        Me.Controls.Add(Me.lblPrescription)
        Me.Controls.Add(Me.lblMedicine)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.TxtboxDosage)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MedGiven"
        Me.Text = "Frm1MedGiven"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents lblDosage As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents TxtboxDosage As TextBox
    Friend WithEvents lblMedicine As Label
    Friend WithEvents lblDateGiven As Label
    Friend WithEvents lblPrescription As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents TxtboxAdministeredBy As TextBox
    Friend WithEvents lblPersonAdministering As Label
    Friend WithEvents dtpDateGiven As DateTimePicker
    Friend WithEvents lstboxMedicines As ListBox
    Friend WithEvents chkboxOtherMed As CheckBox
    Friend WithEvents TxtboxOtherMed As TextBox
    Friend WithEvents chkboxAddToSavedMeds As CheckBox
    Friend WithEvents BtnDelete As Button
End Class
