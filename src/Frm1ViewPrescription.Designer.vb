<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1ViewPrescription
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1ViewPrescription))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblWeightMeasure = New System.Windows.Forms.Label()
        Me.TxtboxWeight = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblPrescriptionDetails = New System.Windows.Forms.Label()
        Me.TxtboxPrescribingVet = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtboxDate = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPrescriptionDate = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 586)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblWeightMeasure
        '
        Me.lblWeightMeasure.AutoSize = True
        Me.lblWeightMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightMeasure.Location = New System.Drawing.Point(675, 300)
        Me.lblWeightMeasure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWeightMeasure.Name = "lblWeightMeasure"
        Me.lblWeightMeasure.Size = New System.Drawing.Size(127, 20)
        Me.lblWeightMeasure.TabIndex = 296
        Me.lblWeightMeasure.Text = "weight measure"
        '
        'TxtboxWeight
        '
        Me.TxtboxWeight.Location = New System.Drawing.Point(566, 297)
        Me.TxtboxWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxWeight.Name = "TxtboxWeight"
        Me.TxtboxWeight.Size = New System.Drawing.Size(77, 22)
        Me.TxtboxWeight.TabIndex = 295
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(480, 299)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 294
        Me.Label1.Text = "Weight"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(426, 390)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(181, 20)
        Me.lblNotes.TabIndex = 293
        Me.lblNotes.Text = "notes - filled at runtime"
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(566, 199)
        Me.TxtboxClinic.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(323, 22)
        Me.TxtboxClinic.TabIndex = 292
        '
        'lblPrescriptionDetails
        '
        Me.lblPrescriptionDetails.AutoSize = True
        Me.lblPrescriptionDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrescriptionDetails.Location = New System.Drawing.Point(442, 343)
        Me.lblPrescriptionDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrescriptionDetails.Name = "lblPrescriptionDetails"
        Me.lblPrescriptionDetails.Size = New System.Drawing.Size(99, 20)
        Me.lblPrescriptionDetails.TabIndex = 285
        Me.lblPrescriptionDetails.Text = "Prescription"
        '
        'TxtboxPrescribingVet
        '
        Me.TxtboxPrescribingVet.Location = New System.Drawing.Point(566, 251)
        Me.TxtboxPrescribingVet.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPrescribingVet.Name = "TxtboxPrescribingVet"
        Me.TxtboxPrescribingVet.Size = New System.Drawing.Size(323, 22)
        Me.TxtboxPrescribingVet.TabIndex = 291
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(494, 199)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 20)
        Me.Label17.TabIndex = 284
        Me.Label17.Text = "Clinic"
        '
        'TxtboxDate
        '
        Me.TxtboxDate.Location = New System.Drawing.Point(566, 139)
        Me.TxtboxDate.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxDate.Name = "TxtboxDate"
        Me.TxtboxDate.Size = New System.Drawing.Size(323, 22)
        Me.TxtboxDate.TabIndex = 290
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(415, 251)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 20)
        Me.Label2.TabIndex = 283
        Me.Label2.Text = "Prescribing Vet"
        '
        'lblPrescriptionDate
        '
        Me.lblPrescriptionDate.AutoSize = True
        Me.lblPrescriptionDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrescriptionDate.Location = New System.Drawing.Point(380, 139)
        Me.lblPrescriptionDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrescriptionDate.Name = "lblPrescriptionDate"
        Me.lblPrescriptionDate.Size = New System.Drawing.Size(159, 20)
        Me.lblPrescriptionDate.TabIndex = 282
        Me.lblPrescriptionDate.Text = "Date of Prescription"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(907, 575)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1015, 575)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 19
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1234, 575)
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
        Me.picboxPhoto.Location = New System.Drawing.Point(1144, 5)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 289
        Me.picboxPhoto.TabStop = False
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImage = CType(resources.GetObject("BtnEdit.BackgroundImage"), System.Drawing.Image)
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(1126, 575)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 18
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'Frm1ViewPrescription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 618)
        Me.Controls.Add(Me.lblWeightMeasure)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.TxtboxWeight)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblPrescriptionDetails)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxPrescribingVet)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TxtboxDate)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPrescriptionDate)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1ViewPrescription"
        Me.Text = "Frm1ViewPrescription"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents lblPrescriptionDate As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblPrescriptionDetails As Label
    Friend WithEvents TxtboxDate As TextBox
    Friend WithEvents TxtboxPrescribingVet As TextBox
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents lblNotes As Label
    Friend WithEvents lblWeightMeasure As Label
    Friend WithEvents TxtboxWeight As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnEdit As Button
End Class
