''' <summary>
''' Adds one animal: the animals_Table row (animalsDB.AddNewAnimal, next per-rescue ID No from
''' GetAnimalIDToAssign) and the two milestones every animal's history starts with, Birth and
''' Intake (the milestone screens, reports and setAnimalGlobals read them).
''' </summary>
Public Class Frm1Animal
    ''' <summary>
    ''' Copied from g_requestingForm at load; BtnSave_Click calls backwardNav without writing it
    ''' back.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1Animal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Add an Animal"
            SetFormCommonCode()

            ' The singular type names (row 1 of g_animalTypesArray) are what animals_Table.animal holds.
            For i As Integer = 0 To g_noOfAnimalTypes - 1
                CmbboxAnimal.Items.Add(g_animalTypesArray(1, i))
            Next
            ' The chosen gender is also what BtnSuggestName passes to GetAnimalName.
            CmbboxGender.Items.AddRange(New Object() {"Male", "Female", "Unknown"})

            Dim dsWays As DataSet = acquisitionWaysDB.GetAcquisitionWays("dtAcquisitionWays")
            ' If no acquisition ways come back, the list stays empty and the intake milestone is
            ' saved with an empty howAcquired.
            If dsWays IsNot Nothing Then
                For Each row As DataRow In dsWays.Tables("dtAcquisitionWays").Rows
                    CmbboxHowAcquired.Items.Add(CStr(row("acquisitionWay")))
                Next
            End If

            ' Neither date can be in the future; both start at today, so untouched pickers pass
            ' the birth-before-intake check in ValidData.
            dtpDateOfBirth.MaxDate = Today.Date
            dtpDateOfIntake.MaxDate = Today.Date
            dtpDateOfBirth.Value = Today.Date
            dtpDateOfIntake.Value = Today.Date
            TxtboxLocation.Text = "At Rescue"
            ' The ID No shown here is only a preview; BtnSave_Click calls GetAnimalIDToAssign
            ' again and saves that value.
            lblAnimalID.Text = "ID No " & animalsDB.GetAnimalIDToAssign()

            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Animal.Frm1Animal_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Only Close and Save are handed to frmKeyDown; the remaining slots are Nothing.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' The checks run in screen order, and the first failure sets the message, moves focus to
        ' the offending control and returns.
        If CmbboxAnimal.Text = String.Empty Then
            lblMessage.Text = "You must choose the type of animal"
            CmbboxAnimal.Focus()
            Return False
        End If
        If CmbboxGender.Text = String.Empty Then
            lblMessage.Text = "You must choose a gender"
            CmbboxGender.Focus()
            Return False
        End If
        If TxtboxAnimalName.Text.Trim = String.Empty Then
            lblMessage.Text = "You must enter a name"
            TxtboxAnimalName.Focus()
            Return False
        End If
        ' Birth is the first milestone of the history, so it cannot follow the intake.
        If dtpDateOfBirth.Value.Date > dtpDateOfIntake.Value.Date Then
            ' A birth date one day after the intake date is rejected here, while equal dates pass.
            lblMessage.Text = "Date of birth cannot be after the date of intake"
            dtpDateOfBirth.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSuggestName_Click(sender As Object, e As EventArgs) Handles BtnSuggestName.Click
        lblMessage.Text = String.Empty
        ' A gender is required because the suggested name is looked up by gender.
        If CmbboxGender.Text = String.Empty Then
            lblMessage.Text = "You must choose a gender"
            CmbboxGender.Focus()
            Exit Sub
        End If
        TxtboxAnimalName.Text = animalsDB.GetAnimalName(CmbboxGender.Text, "dtAnimalNames")
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If

        Dim animal As New cAnimals
        ' The ID No is read at save time, not taken from the label filled at load.
        animal.animalID = animalsDB.GetAnimalIDToAssign()
        animal.animal = CmbboxAnimal.Text
        animal.animalName = TxtboxAnimalName.Text.Trim
        animal.gender = CmbboxGender.Text
        animal.breed = TxtboxBreed.Text.Trim
        animal.color = TxtboxColor.Text.Trim
        animal.otherIDNo = TxtboxOtherIDNo.Text.Trim
        animal.location = TxtboxLocation.Text.Trim
        animal.spayedOrNeutered = chkboxSpayedOrNeutered.Checked
        animal.description = TxtboxDescription.Text.Trim
        animal.dateOfBirth = dtpDateOfBirth.Value.Date
        ' The new animal starts available, with Intake as its last milestone on the intake date,
        ' matching the Intake milestone written below.
        animal.available = True
        animal.lastMilestone = "Intake"
        animal.lastMilestoneDate = dtpDateOfIntake.Value.Date
        animal.personID = g_IDofSystemRecord

        If Not animalsDB.AddNewAnimal(animal) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Both milestones are linked by the value GetIDJustAssigned returns after the insert, not
        ' by the ID No in animal.animalID.
        Dim newAnimalID As Integer = animalsDB.GetIDJustAssigned()

        ' Both milestones belong to the system person, like every milestone without a PCO.
        Dim birth As New cAnimalMilestones
        birth.animalID = newAnimalID
        birth.personID = g_IDofSystemRecord
        birth.animal = animal.animal
        birth.animalName = animal.animalName
        birth.milestoneType = "Birth"
        birth.milestoneDate = animal.dateOfBirth
        ' Records whether the birth date was ticked as actual.
        birth.actualBirthDate = chkboxActualBirthDate.Checked

        Dim intake As New cAnimalMilestones
        intake.animalID = newAnimalID
        intake.personID = g_IDofSystemRecord
        intake.animal = animal.animal
        intake.animalName = animal.animalName
        intake.milestoneType = "Intake"
        ' The same date as lastMilestoneDate, so the animal row and its latest milestone agree.
        intake.milestoneDate = animal.lastMilestoneDate
        intake.howAcquired = CmbboxHowAcquired.Text.Trim
        intake.otherRescue = TxtboxOtherRescue.Text.Trim
        intake.otherRescueIDNo = TxtboxOtherRescueIDNo.Text.Trim
        intake.whereFound = TxtboxWhereFound.Text.Trim
        intake.problem = TxtboxProblem.Text.Trim
        intake.notes = TxtboxNotes.Text.Trim

        ' The animal row is already saved at this point. OrElse skips the Intake insert when the
        ' Birth insert fails.
        If Not animalMilestoneDB.InsertAnimalMilestone(birth) OrElse Not animalMilestoneDB.InsertAnimalMilestone(intake) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' For example, "Rex added", shown by the screen returned to.
        g_message = animal.animalName & " added"
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Cleared so the screen returned to shows no leftover message.
        g_message = String.Empty
        Me.Close()
    End Sub

End Class
