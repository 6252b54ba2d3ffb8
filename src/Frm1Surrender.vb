''' <summary>
''' Records a new animal surrendered by the one PCO selected in Frm1People (g_peopleIDs(0)): the
''' animal row, its Birth milestone and an Intake milestone acquired by "Surrender" with that PCO,
''' then returns to Frm1People.
''' </summary>
Public Class Frm1Surrender
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds Intake milestones; the default view of its table is filtered and bound to the grid.
    ''' </summary>
    Private dsSurrenders As New DataSet

    Private Sub Frm1Surrender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Surrender an Animal"
            SetFormCommonCode()
            ' Animal types are stored in the plural; animals_Table.animal holds the singular.
            For i As Integer = 0 To g_noOfAnimalTypes - 1
                ' One entry is added per animal type, g_noOfAnimalTypes in all, taken with first
                ' index 1 of the shared types array.
                CmbboxAnimal.Items.Add(g_animalTypesArray(1, i))
            Next
            CmbboxGender.Items.AddRange(New Object() {"Male", "Female", "Unknown"})
            ' Gender starts at Unknown, so a save made without choosing one still stores a value.
            CmbboxGender.SelectedItem = "Unknown"
            dtpDate.MaxDate = Today
            ' Both dates start at today, so the birth-before-intake check passes until one of them
            ' is changed.
            dtpDate.Value = Today
            dtpBirthDate.MaxDate = Today
            dtpBirthDate.Value = Today
            GetSurrenders()
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Surrender.Frm1Surrender_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        ' Drops the first four characters, so "Frm1Surrender" becomes "Surrender".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' This PCO's earlier surrenders: the rescue's Intake milestones with this person.
    ''' </summary>
    Private Sub GetSurrenders()
        ' All Intake milestones are fetched and then narrowed in memory to the selected PCO.
        dsSurrenders = animalMilestoneDB.GetAnimalMilestonesByMilestoneType("dtSurrenders", "Intake")
        If dsSurrenders Is Nothing Then Exit Sub
        Dim view As DataView = dsSurrenders.Tables("dtSurrenders").DefaultView
        ' The ID is converted to a number so the filter compares numbers, as in "personID = 42".
        ' An empty g_peopleIDs throws here, and the error is caught in Load.
        view.RowFilter = "personID = " & CLng(g_peopleIDs(0))
        ' The view is bound rather than the table, so the grid shows only the filtered rows.
        DgvSurrenders.DataSource = view
        ' Every column is hidden first; then only date, name, animal and notes are shown, with new
        ' headers.
        For Each col As DataGridViewColumn In DgvSurrenders.Columns
            col.Visible = False
        Next
        DgvSurrenders.Columns("milestoneDate").Visible = True
        DgvSurrenders.Columns("milestoneDate").HeaderText = "Date"
        DgvSurrenders.Columns("animalName").Visible = True
        DgvSurrenders.Columns("animalName").HeaderText = "Name"
        DgvSurrenders.Columns("animal").Visible = True
        DgvSurrenders.Columns("animal").HeaderText = "Animal"
        DgvSurrenders.Columns("notes").Visible = True
        DgvSurrenders.Columns("notes").HeaderText = "Notes"
        DgvSurrenders.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        If CmbboxAnimal.SelectedIndex < 0 Then
            lblMessage.Text = "Please select an animal type"
            CmbboxAnimal.Focus()
            Return False
        End If
        If TxtboxAnimalName.Text.Trim.Length = 0 Then
            lblMessage.Text = "Please enter a name"
            TxtboxAnimalName.Focus()
            Return False
        End If
        ' A birth date later than the intake date is rejected; both on the same day is allowed.
        If dtpBirthDate.Value.Date > dtpDate.Value.Date Then
            lblMessage.Text = "Error - Date is outside of acceptable range"
            dtpBirthDate.Focus()
            Return False
        End If
        ' Amount is optional. When given, it must pass IsNumeric so the CDec in BtnSave_Click can
        ' convert it.
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Invalid Amount"
            TxtboxAmount.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        Dim animal As New cAnimals
        ' An ID is requested before the insert, and the stored ID is read back with
        ' GetIDJustAssigned afterwards.
        animal.animalID = animalsDB.GetAnimalIDToAssign()
        animal.animal = CStr(CmbboxAnimal.SelectedItem)
        animal.animalName = TxtboxAnimalName.Text.Trim
        animal.gender = CStr(CmbboxGender.SelectedItem)
        animal.breed = TxtboxBreed.Text.Trim
        animal.color = TxtboxColor.Text.Trim
        animal.description = TxtboxDescription.Text.Trim
        animal.dateOfBirth = dtpBirthDate.Value.Date
        animal.lastMilestone = "Intake"
        animal.lastMilestoneDate = dtpDate.Value.Date
        If Not animalsDB.AddNewAnimal(animal) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' g_animalIDs is reset to only this animal, replacing any earlier selection.
        g_animalID = animalsDB.GetIDJustAssigned()
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(g_animalID))

        Dim birth As New cAnimalMilestones
        birth.milestoneType = "Birth"
        birth.milestoneDate = dtpBirthDate.Value.Date
        ' Birth is recorded under the system record and intake under the PCO.
        birth.personID = CInt(g_IDofSystemRecord)
        birth.animalID = CInt(g_animalID)
        birth.animal = animal.animal
        birth.animalName = animal.animalName
        Dim intake As New cAnimalMilestones
        intake.milestoneType = "Intake"
        intake.milestoneDate = dtpDate.Value.Date
        intake.personID = CInt(g_peopleIDs(0))
        intake.animalID = CInt(g_animalID)
        intake.animal = animal.animal
        intake.animalName = animal.animalName
        intake.howAcquired = "Surrender"
        If TxtboxAmount.Text.Trim.Length > 0 Then intake.amount = CDec(TxtboxAmount.Text.Trim)
        intake.notes = TxtboxNotes.Text.Trim
        ' OrElse skips the intake insert when the birth insert fails. The animal row added above
        ' is not removed here in either case.
        If Not animalMilestoneDB.InsertAnimalMilestone(birth) OrElse Not animalMilestoneDB.InsertAnimalMilestone(intake) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' An animal taken in is at the rescue, under the system record.
        g_personID = g_IDofSystemRecord
        ' This takes no arguments and runs only after both milestones are stored and g_personID
        ' has been set.
        If Not animalMilestoneDB.updateAnimalRecordAfterCUDMilestone() Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        g_message = "Surrender of " & animal.animalName & " recorded"
        ' Puts back the requester captured in SetFormCommonCode before navigating back.
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing without saving clears the message so nothing stale appears on the next screen.
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
