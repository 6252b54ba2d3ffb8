<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1Surrender
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.CmbboxAnimal = New System.Windows.Forms.ComboBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.CmbboxGender = New System.Windows.Forms.ComboBox()
        Me.lblBreed = New System.Windows.Forms.Label()
        Me.TxtboxBreed = New System.Windows.Forms.TextBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.TxtboxColor = New System.Windows.Forms.TextBox()
        Me.lblBirthDate = New System.Windows.Forms.Label()
        Me.dtpBirthDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.TxtboxDescription = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblSurrenders = New System.Windows.Forms.Label()
        Me.DgvSurrenders = New System.Windows.Forms.DataGridView()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(20, 10)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(20, 45)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(20, 75)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(780, 10)
        Me.picboxPhoto.Size = New System.Drawing.Size(100, 100)
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.Name = "picboxPhoto"
        '
        'lblAnimal
        '
        Me.lblAnimal.AutoSize = True
        Me.lblAnimal.Location = New System.Drawing.Point(20, 140)
        Me.lblAnimal.Text = "Animal*"
        Me.lblAnimal.Name = "lblAnimal"
        '
        'CmbboxAnimal
        '
        Me.CmbboxAnimal.Location = New System.Drawing.Point(130, 137)
        Me.CmbboxAnimal.Size = New System.Drawing.Size(150, 22)
        Me.CmbboxAnimal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxAnimal.Name = "CmbboxAnimal"
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(300, 140)
        Me.lblAnimalName.Text = "Name*"
        Me.lblAnimalName.Name = "lblAnimalName"
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(360, 137)
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(530, 140)
        Me.lblGender.Text = "Gender"
        Me.lblGender.Name = "lblGender"
        '
        'CmbboxGender
        '
        Me.CmbboxGender.Location = New System.Drawing.Point(590, 137)
        Me.CmbboxGender.Size = New System.Drawing.Size(120, 22)
        Me.CmbboxGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxGender.Name = "CmbboxGender"
        '
        'lblBreed
        '
        Me.lblBreed.AutoSize = True
        Me.lblBreed.Location = New System.Drawing.Point(20, 175)
        Me.lblBreed.Text = "Breed"
        Me.lblBreed.Name = "lblBreed"
        '
        'TxtboxBreed
        '
        Me.TxtboxBreed.Location = New System.Drawing.Point(130, 172)
        Me.TxtboxBreed.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxBreed.Name = "TxtboxBreed"
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(300, 175)
        Me.lblColor.Text = "Color"
        Me.lblColor.Name = "lblColor"
        '
        'TxtboxColor
        '
        Me.TxtboxColor.Location = New System.Drawing.Point(360, 172)
        Me.TxtboxColor.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxColor.Name = "TxtboxColor"
        '
        'lblBirthDate
        '
        Me.lblBirthDate.AutoSize = True
        Me.lblBirthDate.Location = New System.Drawing.Point(20, 210)
        Me.lblBirthDate.Text = "Birth Date"
        Me.lblBirthDate.Name = "lblBirthDate"
        '
        'dtpBirthDate
        '
        Me.dtpBirthDate.Location = New System.Drawing.Point(130, 207)
        Me.dtpBirthDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpBirthDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBirthDate.Name = "dtpBirthDate"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(300, 210)
        Me.lblDate.Text = "Surrender Date*"
        Me.lblDate.Name = "lblDate"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(410, 207)
        Me.dtpDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Name = "dtpDate"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(580, 210)
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Name = "lblAmount"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(640, 207)
        Me.TxtboxAmount.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(20, 245)
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Name = "lblDescription"
        '
        'TxtboxDescription
        '
        Me.TxtboxDescription.Location = New System.Drawing.Point(130, 242)
        Me.TxtboxDescription.Size = New System.Drawing.Size(750, 60)
        Me.TxtboxDescription.Multiline = True
        Me.TxtboxDescription.Name = "TxtboxDescription"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(20, 315)
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.Name = "lblNotes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(130, 312)
        Me.TxtboxNotes.Size = New System.Drawing.Size(750, 60)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        '
        'lblSurrenders
        '
        Me.lblSurrenders.AutoSize = True
        Me.lblSurrenders.Location = New System.Drawing.Point(20, 385)
        Me.lblSurrenders.Text = "Earlier surrenders by this PCO"
        Me.lblSurrenders.Name = "lblSurrenders"
        '
        'DgvSurrenders
        '
        Me.DgvSurrenders.Location = New System.Drawing.Point(20, 405)
        Me.DgvSurrenders.Size = New System.Drawing.Size(860, 160)
        Me.DgvSurrenders.AllowUserToAddRows = False
        Me.DgvSurrenders.AllowUserToDeleteRows = False
        Me.DgvSurrenders.ReadOnly = True
        Me.DgvSurrenders.MultiSelect = True
        Me.DgvSurrenders.RowHeadersWidth = 25
        Me.DgvSurrenders.Name = "DgvSurrenders"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(690, 580)
        Me.BtnSave.Size = New System.Drawing.Size(90, 30)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Name = "BtnSave"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(790, 580)
        Me.BtnClose.Size = New System.Drawing.Size(90, 30)
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Name = "BtnClose"
        '
        'Frm1Surrender
        '
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.CmbboxAnimal)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.CmbboxGender)
        Me.Controls.Add(Me.lblBreed)
        Me.Controls.Add(Me.TxtboxBreed)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.TxtboxColor)
        Me.Controls.Add(Me.lblBirthDate)
        Me.Controls.Add(Me.dtpBirthDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.TxtboxDescription)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblSurrenders)
        Me.Controls.Add(Me.DgvSurrenders)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Surrender"
        Me.Text = "Frm1Surrender"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblObjectIdentification As System.Windows.Forms.Label
    Friend WithEvents picboxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblAnimal As System.Windows.Forms.Label
    Friend WithEvents CmbboxAnimal As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnimalName As System.Windows.Forms.Label
    Friend WithEvents TxtboxAnimalName As System.Windows.Forms.TextBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents CmbboxGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblBreed As System.Windows.Forms.Label
    Friend WithEvents TxtboxBreed As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents TxtboxColor As System.Windows.Forms.TextBox
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents dtpBirthDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents TxtboxAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents TxtboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents TxtboxNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblSurrenders As System.Windows.Forms.Label
    Friend WithEvents DgvSurrenders As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
