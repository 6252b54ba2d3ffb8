<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EditAnimal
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.CmbboxAnimal = New System.Windows.Forms.ComboBox()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.CmbboxGender = New System.Windows.Forms.ComboBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.lblBreed = New System.Windows.Forms.Label()
        Me.TxtboxBreed = New System.Windows.Forms.TextBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.TxtboxColor = New System.Windows.Forms.TextBox()
        Me.lblOtherIDNo = New System.Windows.Forms.Label()
        Me.TxtboxOtherIDNo = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.TxtboxLocation = New System.Windows.Forms.TextBox()
        Me.chkboxSpayedOrNeutered = New System.Windows.Forms.CheckBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.TxtboxDescription = New System.Windows.Forms.TextBox()
        Me.chkboxFlag = New System.Windows.Forms.CheckBox()
        Me.lblFlagReason = New System.Windows.Forms.Label()
        Me.TxtboxFlagReason = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 11)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1080, 11)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(130, 110)
        Me.picboxPhoto.TabIndex = 1
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(40, 130)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblAnimal
        '
        Me.lblAnimal.AutoSize = True
        Me.lblAnimal.Location = New System.Drawing.Point(40, 170)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.Text = "Type*"
        '
        'CmbboxAnimal
        '
        Me.CmbboxAnimal.Location = New System.Drawing.Point(220, 167)
        Me.CmbboxAnimal.Name = "CmbboxAnimal"
        Me.CmbboxAnimal.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxAnimal.TabIndex = 2
        Me.CmbboxAnimal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(40, 205)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Text = "Gender*"
        '
        'CmbboxGender
        '
        Me.CmbboxGender.Location = New System.Drawing.Point(220, 202)
        Me.CmbboxGender.Name = "CmbboxGender"
        Me.CmbboxGender.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxGender.TabIndex = 3
        Me.CmbboxGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(40, 240)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Text = "Name*"
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(220, 237)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxAnimalName.TabIndex = 4
        Me.TxtboxAnimalName.MaxLength = 50
        '
        'lblBreed
        '
        Me.lblBreed.AutoSize = True
        Me.lblBreed.Location = New System.Drawing.Point(40, 275)
        Me.lblBreed.Name = "lblBreed"
        Me.lblBreed.Text = "Breed/Species"
        '
        'TxtboxBreed
        '
        Me.TxtboxBreed.Location = New System.Drawing.Point(220, 272)
        Me.TxtboxBreed.Name = "TxtboxBreed"
        Me.TxtboxBreed.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxBreed.TabIndex = 5
        Me.TxtboxBreed.MaxLength = 50
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(40, 310)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Text = "Color"
        '
        'TxtboxColor
        '
        Me.TxtboxColor.Location = New System.Drawing.Point(220, 307)
        Me.TxtboxColor.Name = "TxtboxColor"
        Me.TxtboxColor.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxColor.TabIndex = 6
        Me.TxtboxColor.MaxLength = 50
        '
        'lblOtherIDNo
        '
        Me.lblOtherIDNo.AutoSize = True
        Me.lblOtherIDNo.Location = New System.Drawing.Point(40, 345)
        Me.lblOtherIDNo.Name = "lblOtherIDNo"
        Me.lblOtherIDNo.Text = "Other ID No"
        '
        'TxtboxOtherIDNo
        '
        Me.TxtboxOtherIDNo.Location = New System.Drawing.Point(220, 342)
        Me.TxtboxOtherIDNo.Name = "TxtboxOtherIDNo"
        Me.TxtboxOtherIDNo.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxOtherIDNo.TabIndex = 7
        Me.TxtboxOtherIDNo.MaxLength = 50
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(40, 380)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Text = "Location"
        '
        'TxtboxLocation
        '
        Me.TxtboxLocation.Location = New System.Drawing.Point(220, 377)
        Me.TxtboxLocation.Name = "TxtboxLocation"
        Me.TxtboxLocation.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxLocation.TabIndex = 8
        Me.TxtboxLocation.MaxLength = 50
        '
        'chkboxSpayedOrNeutered
        '
        Me.chkboxSpayedOrNeutered.AutoSize = True
        Me.chkboxSpayedOrNeutered.Location = New System.Drawing.Point(220, 412)
        Me.chkboxSpayedOrNeutered.Name = "chkboxSpayedOrNeutered"
        Me.chkboxSpayedOrNeutered.TabIndex = 9
        Me.chkboxSpayedOrNeutered.Text = "Spayed/Neutered"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(640, 170)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        '
        'TxtboxDescription
        '
        Me.TxtboxDescription.Location = New System.Drawing.Point(820, 167)
        Me.TxtboxDescription.Name = "TxtboxDescription"
        Me.TxtboxDescription.Size = New System.Drawing.Size(370, 150)
        Me.TxtboxDescription.TabIndex = 10
        Me.TxtboxDescription.Multiline = True
        '
        'chkboxFlag
        '
        Me.chkboxFlag.AutoSize = True
        Me.chkboxFlag.Location = New System.Drawing.Point(820, 340)
        Me.chkboxFlag.Name = "chkboxFlag"
        Me.chkboxFlag.TabIndex = 11
        Me.chkboxFlag.Text = "Flag"
        '
        'lblFlagReason
        '
        Me.lblFlagReason.AutoSize = True
        Me.lblFlagReason.Location = New System.Drawing.Point(640, 375)
        Me.lblFlagReason.Name = "lblFlagReason"
        Me.lblFlagReason.Text = "Flag Reason"
        '
        'TxtboxFlagReason
        '
        Me.TxtboxFlagReason.Location = New System.Drawing.Point(820, 372)
        Me.TxtboxFlagReason.Name = "TxtboxFlagReason"
        Me.TxtboxFlagReason.Size = New System.Drawing.Size(370, 22)
        Me.TxtboxFlagReason.TabIndex = 12
        Me.TxtboxFlagReason.MaxLength = 100
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(960, 570)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 32)
        Me.BtnSave.TabIndex = 13
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1090, 570)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 14
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EditAnimal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.CmbboxAnimal)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.CmbboxGender)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.lblBreed)
        Me.Controls.Add(Me.TxtboxBreed)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.TxtboxColor)
        Me.Controls.Add(Me.lblOtherIDNo)
        Me.Controls.Add(Me.TxtboxOtherIDNo)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.TxtboxLocation)
        Me.Controls.Add(Me.chkboxSpayedOrNeutered)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.TxtboxDescription)
        Me.Controls.Add(Me.chkboxFlag)
        Me.Controls.Add(Me.lblFlagReason)
        Me.Controls.Add(Me.TxtboxFlagReason)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1EditAnimal"
        Me.Text = "Frm1EditAnimal"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblAnimal As Label
    Friend WithEvents CmbboxAnimal As ComboBox
    Friend WithEvents lblGender As Label
    Friend WithEvents CmbboxGender As ComboBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents lblBreed As Label
    Friend WithEvents TxtboxBreed As TextBox
    Friend WithEvents lblColor As Label
    Friend WithEvents TxtboxColor As TextBox
    Friend WithEvents lblOtherIDNo As Label
    Friend WithEvents TxtboxOtherIDNo As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents TxtboxLocation As TextBox
    Friend WithEvents chkboxSpayedOrNeutered As CheckBox
    Friend WithEvents lblDescription As Label
    Friend WithEvents TxtboxDescription As TextBox
    Friend WithEvents chkboxFlag As CheckBox
    Friend WithEvents lblFlagReason As Label
    Friend WithEvents TxtboxFlagReason As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
