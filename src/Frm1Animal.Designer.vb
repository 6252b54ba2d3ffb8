<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Animal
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAnimalID = New System.Windows.Forms.Label()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.CmbboxAnimal = New System.Windows.Forms.ComboBox()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.CmbboxGender = New System.Windows.Forms.ComboBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.BtnSuggestName = New System.Windows.Forms.Button()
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
        Me.lblDateOfBirth = New System.Windows.Forms.Label()
        Me.dtpDateOfBirth = New System.Windows.Forms.DateTimePicker()
        Me.chkboxActualBirthDate = New System.Windows.Forms.CheckBox()
        Me.lblDateOfIntake = New System.Windows.Forms.Label()
        Me.dtpDateOfIntake = New System.Windows.Forms.DateTimePicker()
        Me.lblHowAcquired = New System.Windows.Forms.Label()
        Me.CmbboxHowAcquired = New System.Windows.Forms.ComboBox()
        Me.lblOtherRescue = New System.Windows.Forms.Label()
        Me.TxtboxOtherRescue = New System.Windows.Forms.TextBox()
        Me.lblOtherRescueIDNo = New System.Windows.Forms.Label()
        Me.TxtboxOtherRescueIDNo = New System.Windows.Forms.TextBox()
        Me.lblWhereFound = New System.Windows.Forms.Label()
        Me.TxtboxWhereFound = New System.Windows.Forms.TextBox()
        Me.lblProblem = New System.Windows.Forms.Label()
        Me.TxtboxProblem = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 11)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(40, 40)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblAnimalID
        '
        Me.lblAnimalID.AutoSize = True
        Me.lblAnimalID.Location = New System.Drawing.Point(40, 75)
        Me.lblAnimalID.Name = "lblAnimalID"
        Me.lblAnimalID.Text = "ID No"
        '
        'lblAnimal
        '
        Me.lblAnimal.AutoSize = True
        Me.lblAnimal.Location = New System.Drawing.Point(40, 110)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.Text = "Type*"
        '
        'CmbboxAnimal
        '
        Me.CmbboxAnimal.Location = New System.Drawing.Point(220, 107)
        Me.CmbboxAnimal.Name = "CmbboxAnimal"
        Me.CmbboxAnimal.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxAnimal.TabIndex = 1
        Me.CmbboxAnimal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(40, 145)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Text = "Gender*"
        '
        'CmbboxGender
        '
        Me.CmbboxGender.Location = New System.Drawing.Point(220, 142)
        Me.CmbboxGender.Name = "CmbboxGender"
        Me.CmbboxGender.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxGender.TabIndex = 2
        Me.CmbboxGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(40, 180)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Text = "Name*"
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(220, 177)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxAnimalName.TabIndex = 3
        Me.TxtboxAnimalName.MaxLength = 50
        '
        'BtnSuggestName
        '
        Me.BtnSuggestName.Location = New System.Drawing.Point(480, 174)
        Me.BtnSuggestName.Name = "BtnSuggestName"
        Me.BtnSuggestName.Size = New System.Drawing.Size(130, 28)
        Me.BtnSuggestName.TabIndex = 4
        Me.BtnSuggestName.Text = "Suggest a Name"
        Me.BtnSuggestName.UseVisualStyleBackColor = True
        '
        'lblBreed
        '
        Me.lblBreed.AutoSize = True
        Me.lblBreed.Location = New System.Drawing.Point(40, 215)
        Me.lblBreed.Name = "lblBreed"
        Me.lblBreed.Text = "Breed/Species"
        '
        'TxtboxBreed
        '
        Me.TxtboxBreed.Location = New System.Drawing.Point(220, 212)
        Me.TxtboxBreed.Name = "TxtboxBreed"
        Me.TxtboxBreed.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxBreed.TabIndex = 5
        Me.TxtboxBreed.MaxLength = 50
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(40, 250)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Text = "Color"
        '
        'TxtboxColor
        '
        Me.TxtboxColor.Location = New System.Drawing.Point(220, 247)
        Me.TxtboxColor.Name = "TxtboxColor"
        Me.TxtboxColor.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxColor.TabIndex = 6
        Me.TxtboxColor.MaxLength = 50
        '
        'lblOtherIDNo
        '
        Me.lblOtherIDNo.AutoSize = True
        Me.lblOtherIDNo.Location = New System.Drawing.Point(40, 285)
        Me.lblOtherIDNo.Name = "lblOtherIDNo"
        Me.lblOtherIDNo.Text = "Other ID No"
        '
        'TxtboxOtherIDNo
        '
        Me.TxtboxOtherIDNo.Location = New System.Drawing.Point(220, 282)
        Me.TxtboxOtherIDNo.Name = "TxtboxOtherIDNo"
        Me.TxtboxOtherIDNo.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxOtherIDNo.TabIndex = 7
        Me.TxtboxOtherIDNo.MaxLength = 50
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(40, 320)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Text = "Location"
        '
        'TxtboxLocation
        '
        Me.TxtboxLocation.Location = New System.Drawing.Point(220, 317)
        Me.TxtboxLocation.Name = "TxtboxLocation"
        Me.TxtboxLocation.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxLocation.TabIndex = 8
        Me.TxtboxLocation.MaxLength = 50
        '
        'chkboxSpayedOrNeutered
        '
        Me.chkboxSpayedOrNeutered.AutoSize = True
        Me.chkboxSpayedOrNeutered.Location = New System.Drawing.Point(220, 352)
        Me.chkboxSpayedOrNeutered.Name = "chkboxSpayedOrNeutered"
        Me.chkboxSpayedOrNeutered.TabIndex = 9
        Me.chkboxSpayedOrNeutered.Text = "Spayed/Neutered"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(40, 390)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        '
        'TxtboxDescription
        '
        Me.TxtboxDescription.Location = New System.Drawing.Point(220, 387)
        Me.TxtboxDescription.Name = "TxtboxDescription"
        Me.TxtboxDescription.Size = New System.Drawing.Size(390, 120)
        Me.TxtboxDescription.TabIndex = 10
        Me.TxtboxDescription.Multiline = True
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.AutoSize = True
        Me.lblDateOfBirth.Location = New System.Drawing.Point(640, 110)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Text = "Date of Birth*"
        '
        'dtpDateOfBirth
        '
        Me.dtpDateOfBirth.Location = New System.Drawing.Point(820, 107)
        Me.dtpDateOfBirth.Name = "dtpDateOfBirth"
        Me.dtpDateOfBirth.Size = New System.Drawing.Size(200, 22)
        Me.dtpDateOfBirth.TabIndex = 11
        Me.dtpDateOfBirth.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'chkboxActualBirthDate
        '
        Me.chkboxActualBirthDate.AutoSize = True
        Me.chkboxActualBirthDate.Location = New System.Drawing.Point(1030, 109)
        Me.chkboxActualBirthDate.Name = "chkboxActualBirthDate"
        Me.chkboxActualBirthDate.TabIndex = 12
        Me.chkboxActualBirthDate.Text = "Actual"
        '
        'lblDateOfIntake
        '
        Me.lblDateOfIntake.AutoSize = True
        Me.lblDateOfIntake.Location = New System.Drawing.Point(640, 145)
        Me.lblDateOfIntake.Name = "lblDateOfIntake"
        Me.lblDateOfIntake.Text = "Date of Intake*"
        '
        'dtpDateOfIntake
        '
        Me.dtpDateOfIntake.Location = New System.Drawing.Point(820, 142)
        Me.dtpDateOfIntake.Name = "dtpDateOfIntake"
        Me.dtpDateOfIntake.Size = New System.Drawing.Size(200, 22)
        Me.dtpDateOfIntake.TabIndex = 13
        Me.dtpDateOfIntake.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblHowAcquired
        '
        Me.lblHowAcquired.AutoSize = True
        Me.lblHowAcquired.Location = New System.Drawing.Point(640, 180)
        Me.lblHowAcquired.Name = "lblHowAcquired"
        Me.lblHowAcquired.Text = "How Acquired"
        '
        'CmbboxHowAcquired
        '
        Me.CmbboxHowAcquired.Location = New System.Drawing.Point(820, 177)
        Me.CmbboxHowAcquired.Name = "CmbboxHowAcquired"
        Me.CmbboxHowAcquired.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxHowAcquired.TabIndex = 14
        '
        'lblOtherRescue
        '
        Me.lblOtherRescue.AutoSize = True
        Me.lblOtherRescue.Location = New System.Drawing.Point(640, 215)
        Me.lblOtherRescue.Name = "lblOtherRescue"
        Me.lblOtherRescue.Text = "Other Rescue"
        '
        'TxtboxOtherRescue
        '
        Me.TxtboxOtherRescue.Location = New System.Drawing.Point(820, 212)
        Me.TxtboxOtherRescue.Name = "TxtboxOtherRescue"
        Me.TxtboxOtherRescue.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxOtherRescue.TabIndex = 15
        Me.TxtboxOtherRescue.MaxLength = 50
        '
        'lblOtherRescueIDNo
        '
        Me.lblOtherRescueIDNo.AutoSize = True
        Me.lblOtherRescueIDNo.Location = New System.Drawing.Point(640, 250)
        Me.lblOtherRescueIDNo.Name = "lblOtherRescueIDNo"
        Me.lblOtherRescueIDNo.Text = "Other Rescue ID No"
        '
        'TxtboxOtherRescueIDNo
        '
        Me.TxtboxOtherRescueIDNo.Location = New System.Drawing.Point(820, 247)
        Me.TxtboxOtherRescueIDNo.Name = "TxtboxOtherRescueIDNo"
        Me.TxtboxOtherRescueIDNo.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxOtherRescueIDNo.TabIndex = 16
        Me.TxtboxOtherRescueIDNo.MaxLength = 50
        '
        'lblWhereFound
        '
        Me.lblWhereFound.AutoSize = True
        Me.lblWhereFound.Location = New System.Drawing.Point(640, 285)
        Me.lblWhereFound.Name = "lblWhereFound"
        Me.lblWhereFound.Text = "Where Found"
        '
        'TxtboxWhereFound
        '
        Me.TxtboxWhereFound.Location = New System.Drawing.Point(820, 282)
        Me.TxtboxWhereFound.Name = "TxtboxWhereFound"
        Me.TxtboxWhereFound.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxWhereFound.TabIndex = 17
        Me.TxtboxWhereFound.MaxLength = 100
        '
        'lblProblem
        '
        Me.lblProblem.AutoSize = True
        Me.lblProblem.Location = New System.Drawing.Point(640, 320)
        Me.lblProblem.Name = "lblProblem"
        Me.lblProblem.Text = "Problem"
        '
        'TxtboxProblem
        '
        Me.TxtboxProblem.Location = New System.Drawing.Point(820, 317)
        Me.TxtboxProblem.Name = "TxtboxProblem"
        Me.TxtboxProblem.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxProblem.TabIndex = 18
        Me.TxtboxProblem.MaxLength = 100
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(640, 390)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Intake Notes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(820, 387)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(370, 120)
        Me.TxtboxNotes.TabIndex = 19
        Me.TxtboxNotes.Multiline = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(960, 570)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 32)
        Me.BtnSave.TabIndex = 20
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1090, 570)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 21
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Animal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblAnimalID)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.CmbboxAnimal)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.CmbboxGender)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.BtnSuggestName)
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
        Me.Controls.Add(Me.lblDateOfBirth)
        Me.Controls.Add(Me.dtpDateOfBirth)
        Me.Controls.Add(Me.chkboxActualBirthDate)
        Me.Controls.Add(Me.lblDateOfIntake)
        Me.Controls.Add(Me.dtpDateOfIntake)
        Me.Controls.Add(Me.lblHowAcquired)
        Me.Controls.Add(Me.CmbboxHowAcquired)
        Me.Controls.Add(Me.lblOtherRescue)
        Me.Controls.Add(Me.TxtboxOtherRescue)
        Me.Controls.Add(Me.lblOtherRescueIDNo)
        Me.Controls.Add(Me.TxtboxOtherRescueIDNo)
        Me.Controls.Add(Me.lblWhereFound)
        Me.Controls.Add(Me.TxtboxWhereFound)
        Me.Controls.Add(Me.lblProblem)
        Me.Controls.Add(Me.TxtboxProblem)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Animal"
        Me.Text = "Frm1Animal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblAnimalID As Label
    Friend WithEvents lblAnimal As Label
    Friend WithEvents CmbboxAnimal As ComboBox
    Friend WithEvents lblGender As Label
    Friend WithEvents CmbboxGender As ComboBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents BtnSuggestName As Button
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
    Friend WithEvents lblDateOfBirth As Label
    Friend WithEvents dtpDateOfBirth As DateTimePicker
    Friend WithEvents chkboxActualBirthDate As CheckBox
    Friend WithEvents lblDateOfIntake As Label
    Friend WithEvents dtpDateOfIntake As DateTimePicker
    Friend WithEvents lblHowAcquired As Label
    Friend WithEvents CmbboxHowAcquired As ComboBox
    Friend WithEvents lblOtherRescue As Label
    Friend WithEvents TxtboxOtherRescue As TextBox
    Friend WithEvents lblOtherRescueIDNo As Label
    Friend WithEvents TxtboxOtherRescueIDNo As TextBox
    Friend WithEvents lblWhereFound As Label
    Friend WithEvents TxtboxWhereFound As TextBox
    Friend WithEvents lblProblem As Label
    Friend WithEvents TxtboxProblem As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
