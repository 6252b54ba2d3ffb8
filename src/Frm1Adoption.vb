''' <summary>
''' Records the adoption of one available animal by the one PCO selected in Frm1People
''' (g_peopleIDs(0)), then returns to Frm1People. Frm1Foster records a Foster the same way.
''' </summary>
Public Class Frm1Adoption
    ''' <summary>
    ''' Copied from g_requestingForm at load and written back just before backwardNav in
    ''' BtnSave_Click, so the return goes to the screen that opened this one even if the global
    ''' changes while this screen is open.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced at load by GetAnimalsForfrmAdoption; gridFilter then narrows its dtAnimals table as
    ''' a name is typed.
    ''' </summary>
    Protected dsAnimals As New DataSet
    ''' <summary>The milestone recorded, and the screen's words for it.</summary>
    Protected m_milestoneType As String = "Adoption"
    ''' <summary>
    ''' Protected, like m_milestoneType, so a derived screen can replace the title and empty-list
    ''' text along with the milestone it records.
    ''' </summary>
    Protected m_title As String = "Adopt an Animal"
    Protected m_noAnimalsMessage As String = "No animals are available for adoption"

    Private Sub Frm1Adoption_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = m_title
            SetFormCommonCode()
            dsAnimals = animalsDB.GetAnimalsForfrmAdoption("dtAnimals")
            ' Runs before the row count is checked, so the "no animals" message reflects what is
            ' left after a derived screen removes rows.
            RemoveUnavailableAnimals()
            If dsAnimals IsNot Nothing AndAlso dsAnimals.Tables("dtAnimals").Rows.Count > 0 Then
                Fillgrid()
            Else
                lblMessage.Text = m_noAnimalsMessage
            End If
            ' MaxDate is set before Value, and both are today, so the picker opens on today and no
            ' later date can be chosen.
            dtpDate.MaxDate = Today
            dtpDate.Value = Today
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  " & Me.Name & "." & Me.Name & "_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Every animal GetAnimalsForfrmAdoption lists can be adopted.
    ''' </summary>
    Protected Overridable Sub RemoveUnavailableAnimals()
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        ' Remove(0, 4) drops the first four characters of the form name, so "Frm1Adoption" shows
        ' as "Adoption" in the caption.
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Fillgrid()
        DgvAnimals.DataSource = dsAnimals.Tables("dtAnimals")
        ' The hidden ID column is still read by ValidData through Cells("ID").
        DgvAnimals.Columns("ID").Visible = False
        DgvAnimals.Columns("animalName").HeaderText = "Name"
        DgvAnimals.Columns("animal").HeaderText = "Animal"
        DgvAnimals.Columns("breed").HeaderText = "Breed"
        DgvAnimals.Columns("gender").HeaderText = "Gender"
        DgvAnimals.Columns("description").HeaderText = "Description"
        DgvAnimals.Columns("description").Width = 300
        ' Nothing starts selected, so saving without a click gives "Please select an animal"
        ' instead of recording the first row.
        DgvAnimals.ClearSelection()
    End Sub

    Private Sub TxtboxAnimalName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxAnimalName.TextChanged
        gridFilter(TxtboxAnimalName, "animalName", dsAnimals, "dtAnimals", DgvAnimals)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' One animal, then the same date and amount checks as Frm1NewMilestone.
    ''' </summary>
    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        ' Exactly one selected row passes; zero or several stop here with a message and leave the
        ' globals untouched.
        Select Case DgvAnimals.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select an animal"
                Return False
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
                Return False
        End Select
        ' validateSequencing is passed only "C", the date and the milestone type, so the chosen
        ' animal reaches it through g_animalIDs and g_animalID, with g_recordID 0 since no record
        ' exists yet.
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(DgvAnimals.SelectedRows(0).Cells("ID").Value))
        g_animalID = CLng(g_animalIDs(0))
        g_recordID = 0
        If Not animalMilestoneDB.validateSequencing("C", dtpDate.Value.Date, m_milestoneType) Then
            ' The reason shown is whatever g_message holds after the sequencing check.
            lblMessage.Text = g_message
            dtpDate.Focus()
            Return False
        End If
        ' The amount is optional: blank passes, while text such as "12x" fails IsNumeric and is
        ' rejected.
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Invalid Amount"
            TxtboxAmount.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        ' g_animal and g_animalName, read below, are taken after setAnimalGlobals has run for the
        ' animal chosen in ValidData.
        animalsDB.setAnimalGlobals()
        Dim animal_milestone As New cAnimalMilestones
        animal_milestone.milestoneType = m_milestoneType
        animal_milestone.milestoneDate = dtpDate.Value.Date
        animal_milestone.personID = CInt(g_peopleIDs(0))
        animal_milestone.animalID = CInt(g_animalID)
        animal_milestone.animal = g_animal
        animal_milestone.animalName = g_animalName
        ' A blank amount leaves the property at its default instead of attempting a conversion.
        If TxtboxAmount.Text.Trim.Length > 0 Then animal_milestone.amount = CDec(TxtboxAmount.Text.Trim)
        animal_milestone.notes = TxtboxNotes.Text.Trim
        ' If the insert fails, the animal record is not updated and the screen stays open.
        If Not animalMilestoneDB.InsertAnimalMilestoneForSingleAnimal(animal_milestone) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' g_personID is set first because updateAnimalRecordAfterCUDMilestone takes no arguments.
        g_personID = animal_milestone.personID
        If Not animalMilestoneDB.updateAnimalRecordAfterCUDMilestone() Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' For example, "Adoption of Rex recorded", shown by the screen returned to.
        g_message = m_milestoneType & " of " & g_animalName & " recorded"
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Cleared so the screen returned to shows no leftover message.
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
