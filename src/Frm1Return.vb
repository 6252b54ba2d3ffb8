''' <summary>
''' Records an Adoption Return or a Foster Return (g_typeOfReturn, set by Frm1People's action
''' list) for one animal that the one selected PCO (g_peopleIDs(0)) adopted or fosters, then
''' returns to Frm1People.
''' </summary>
Public Class Frm1Return
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Copied once at load, so the form keeps its return type even if g_typeOfReturn changes while
    ''' it is open.
    ''' </summary>
    Private m_typeOfReturn As String = String.Empty
    Private dsAnimals As New DataSet

    Private Sub Frm1Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            m_typeOfReturn = g_typeOfReturn
            lblTitle.Text = m_typeOfReturn
            SetFormCommonCode()
            ' Only the first selected PCO is used, and it is also the person written on the
            ' milestone.
            dsAnimals = animalsDB.GetReturnPossibilities("dtAnimalsForReturn", CInt(g_peopleIDs(0)), m_typeOfReturn)
            ' The list holds every Adoption (or Foster) row of this PCO; only an animal whose last
            ' milestone is still that one can come back, and each animal is listed once.
            Dim lastMilestone As String = IIf(m_typeOfReturn = "Adoption Return", "Adoption", "Foster")
            Dim animalsSeen As New List(Of String)
            ' Select returns an array, so rows can be deleted inside the loop. Newest first means
            ' that when one animal has two adoption rows, the later one is kept and the earlier
            ' one is dropped as a duplicate. Any animal whose last milestone is not the matching
            ' Adoption or Foster is dropped too.
            For Each row As DataRow In dsAnimals.Tables("dtAnimalsForReturn").Select("", "milestoneDate DESC, ID DESC")
                Dim dsLast As DataSet = animalsDB.GetAnimalLastMilestone("dtAnimal", CInt(row("animalID")))
                If animalsSeen.Contains(row("animalID").ToString) OrElse dsLast.Tables("dtAnimal").Rows.Count = 0 OrElse
                   dsLast.Tables("dtAnimal").Rows(0)("lastMilestone").ToString <> lastMilestone Then
                    row.Delete()
                Else
                    animalsSeen.Add(row("animalID").ToString)
                End If
            Next
            ' AcceptChanges removes the deleted rows, so the Count test and the grid see only the
            ' kept ones.
            dsAnimals.AcceptChanges()
            If dsAnimals.Tables("dtAnimalsForReturn").Rows.Count > 0 Then
                Fillgrid()
            Else
                lblMessage.Text = "This PCO has no animal to return"
            End If
            ' As in Frm1NewMilestone, an amount goes with an adoption return only.
            TxtboxAmount.Enabled = (m_typeOfReturn = "Adoption Return")
            If m_typeOfReturn = "Adoption Return" Then lblNotes.Text = "Notes*"
            ' The date cannot be later than today and starts at today.
            dtpDate.MaxDate = Today
            dtpDate.Value = Today
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Return.Frm1Return_Load: " & ex.Message & " : " & ex.StackTrace)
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
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Fillgrid()
        DgvAnimals.DataSource = dsAnimals.Tables("dtAnimalsForReturn")
        DgvAnimals.Columns("ID").Visible = False
        DgvAnimals.Columns("animalID").Visible = False
        DgvAnimals.Columns("animalName").HeaderText = "Name"
        DgvAnimals.Columns("milestoneType").HeaderText = "Milestone"
        DgvAnimals.Columns("milestoneDate").HeaderText = "Milestone Date"
        DgvAnimals.Columns("animal").HeaderText = "Animal"
        DgvAnimals.Columns("breed").HeaderText = "Breed"
        DgvAnimals.Columns("gender").HeaderText = "Gender"
        DgvAnimals.ClearSelection()
        ' A lone animal is preselected so that Save works without a click.
        If DgvAnimals.Rows.Count = 1 Then DgvAnimals.Rows(0).Selected = True
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' One animal, then the checks Frm1NewMilestone makes for a return: date sequence, amount and
    ''' the notes an adoption return needs.
    ''' </summary>
    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        Select Case DgvAnimals.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select an animal"
                Return False
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
                Return False
        End Select
        ' The chosen animal replaces g_animalIDs and g_animalID before the sequencing check, and
        ' Save then uses g_animalID as the milestone's animal. These globals stay changed even
        ' when a later check fails.
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(DgvAnimals.SelectedRows(0).Cells("animalID").Value))
        g_animalID = CLng(g_animalIDs(0))
        g_recordID = 0
        ' On failure the text shown comes from g_message.
        If Not animalMilestoneDB.validateSequencing("C", dtpDate.Value.Date, m_typeOfReturn) Then
            lblMessage.Text = g_message
            dtpDate.Focus()
            Return False
        End If
        ' A blank amount is allowed; text such as "12a" is rejected, while "12.50" passes.
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Invalid Amount"
            TxtboxAmount.Focus()
            Return False
        End If
        If m_typeOfReturn = "Adoption Return" AndAlso TxtboxNotes.Text.Trim.Length = 0 Then
            lblMessage.Text = "You must enter notes"
            TxtboxNotes.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        ' Runs after ValidData has set g_animalID; g_animal and g_animalName are read into the
        ' milestone next.
        animalsDB.setAnimalGlobals()
        Dim animal_milestone As New cAnimalMilestones
        animal_milestone.milestoneType = m_typeOfReturn
        animal_milestone.milestoneDate = dtpDate.Value.Date
        ' The person of a return is the adopter or fosterer, as in Frm1NewMilestone.
        animal_milestone.personID = CInt(g_peopleIDs(0))
        animal_milestone.animalID = CInt(g_animalID)
        animal_milestone.animal = g_animal
        animal_milestone.animalName = g_animalName
        ' Left at its default when blank; for a foster return the box is disabled.
        If TxtboxAmount.Text.Trim.Length > 0 Then animal_milestone.amount = CDec(TxtboxAmount.Text.Trim)
        animal_milestone.notes = TxtboxNotes.Text.Trim
        If Not animalMilestoneDB.InsertAnimalMilestoneForSingleAnimal(animal_milestone) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Runs only after the insert succeeded; on either failure the form stays open.
        If Not animalMilestoneDB.updateAnimalRecordAfterCUDMilestone() Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        g_message = "Return of " & g_animalName & " recorded"
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing clears the message and does not navigate back.
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
