''' <summary>
''' The animal list (current or former residents). The selected animals are handed to the
''' animal screens through g_animalIDs/g_animalNames and the globals of setAnimalGlobals.
''' Items of CmbboxNav ending in "*" act on exactly one animal, "**" on one or more.
''' </summary>
Public Class Frm1Animals
    ''' <summary>
    ''' Copied from g_requestingForm at load.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    Dim dsAnimals As New DataSet
    ''' <summary>
    ''' The last item chosen in CmbboxNav.
    ''' </summary>
    Dim m_choice As String = String.Empty

    Private Sub Frm1Animals_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Animals"
            SetFormCommonCode()
            GetTheAnimalList()
            ' g_populationControl True lists current residents, so the button offers the other
            ' set.
            If g_populationControl = True Then
                cmdRepopulate.Text = "Show Former Residents"
            Else
                cmdRepopulate.Text = "Show Current Residents"
            End If
            DgvAnimals.ClearSelection()
            ' Enter closes the screen.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Animals.Frm1Animals_Load: " & ex.Message & " : " & ex.StackTrace)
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

    Private Sub GetTheAnimalList()
        ' The old rows are cleared first. If the query returns Nothing, an empty DataSet is put in
        ' place so gridFilter and later Clear calls still have an object, and the grid and count
        ' label keep their previous content.
        dsAnimals.Clear()
        dsAnimals = animalsDB.GetAnimalsByAnimal("dtAnimals", String.Empty, g_populationControl)
        If dsAnimals Is Nothing Then
            dsAnimals = New DataSet
            Exit Sub
        End If
        Fillgrid()
        ' IIf returns Object, which is converted to the label text, for example "12 Current
        ' Residents".
        Dim strPopulationControl As String = IIf(g_populationControl, "Current Residents", "Former Residents")
        lblAnimalCount.Text = dsAnimals.Tables("dtAnimals").Rows.Count & " " & strPopulationControl
    End Sub

    Private Sub Fillgrid()
        DgvAnimals.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        DgvAnimals.DataSource = dsAnimals.Tables("dtAnimals")
        ' ID stays the first column (read by index in PopulateAnimalIds) but is not shown.
        DgvAnimals.Columns("ID").Visible = False
        DgvAnimals.Columns("animalName").HeaderText = "Name"
        DgvAnimals.Columns("animalID").HeaderText = "ID No"
        DgvAnimals.Columns("animal").HeaderText = "Type"
        DgvAnimals.Columns("breed").HeaderText = "Breed/Species"
        DgvAnimals.Columns("gender").HeaderText = "Gender"
        DgvAnimals.Columns("dateOfBirth").HeaderText = "Birth Date"
        DgvAnimals.Columns("location").HeaderText = "Location"
        DgvAnimals.Columns("lastMilestone").HeaderText = "Last Milestone"
        DgvAnimals.Columns("lastMilestoneDate").HeaderText = "Milestone Date"
        DgvAnimals.Columns("description").HeaderText = "Description"
        DgvAnimals.Columns("flag").HeaderText = "Flag"
    End Sub

    Private Sub refreshDgvAnimals()
        GetTheAnimalList()
        DgvAnimals.ClearSelection()
    End Sub

    ''' <summary>
    ''' g_animalIDs, g_animalNames and g_rowNumbers share positions, as in Frm1AnimalSelection.
    ''' </summary>
    Private Sub PopulateAnimalIds()
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_rowNumbers.Clear()
        ' Rows are scanned in grid order, with ID and name read by position (cells 0 and 1). Entry
        ' n of each list belongs to the same row, and g_rowNumbers holds that row's grid index as
        ' text.
        For iCount As Integer = 0 To DgvAnimals.RowCount - 1
            If DgvAnimals.Rows(iCount).Selected = True Then
                g_animalIDs.Add(CStr(DgvAnimals.Rows(iCount).Cells(0).Value))
                g_animalNames.Add(CStr(DgvAnimals.Rows(iCount).Cells(1).Value))
                g_rowNumbers.Add(CStr(iCount))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the selection globals before a target screen opens. setAnimalGlobals keeps only the
    ''' first name in g_animalNames, so the names are read again for the screens that work on
    ''' several animals (they read g_animalIDs and g_animalNames by the same index).
    ''' </summary>
    Private Sub DoComboBoxPreNav()
        ' Each navigation starts from reset globals, so a target screen does not inherit a record,
        ' mode, person or reminder flag from an earlier one.
        g_requestingForm = Me.Name
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_animalIdentification = String.Empty
        g_objectIdentification = String.Empty
        g_animalPhoto = Nothing
        g_mode = "addNew"
        g_recordID = 0
        g_radioButtonSelected = String.Empty
        g_fromReminder = False
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        PopulateAnimalIds()
        If g_animalIDs.Count > 0 Then
            setAnimalGlobals()
            PopulateAnimalIds()
        End If
        ' With several animals there is no single identification or photo, so a fixed caption
        ' replaces the one setAnimalGlobals set.
        If g_animalIDs.Count > 1 Then
            g_animalIdentification = "Multiple Animals Selected"
            g_animalPhoto = Nothing
        End If
    End Sub

    Private Sub AllowSingleSelection(navChoice As String)
        ' Only a count of exactly 1 navigates; 0 and more than 1 leave a message and stay here.
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"
            Case 1
                g_navChoice = navChoice
                forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "Please select only one animal"
        End Select
    End Sub

    Private Sub AllowMultipleSelection(navChoice As String)
        If g_animalIDs.Count = 0 Then
            lblMessage.Text = "Please select an animal"
            Exit Sub
        End If
        g_navChoice = navChoice
        forwardNav(g_navChoice)
    End Sub

    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged
        ' The reset and selection globals are filled for every choice, including those that end in
        ' a message, so the Allow… checks read a fresh g_animalIDs.
        DoComboBoxPreNav()
        m_choice = CType(CmbboxNav.SelectedItem, String)
        Select Case m_choice
            Case "Milestones*"
                AllowSingleSelection("Frm1Milestones")
            Case "Health History*"
                AllowSingleSelection("Frm1HealthHistory")
            Case "SOAPs*"
                AllowSingleSelection("Frm1SOAPs")
            Case "Meds*"
                AllowSingleSelection("Frm1Meds")
            Case "Prescriptions*"
                AllowSingleSelection("Frm1Prescriptions")
            Case "Vaccinations*"
                AllowSingleSelection("Frm1Vaccinations")
            Case "Behaviors*"
                AllowSingleSelection("Frm1SingleAnimalBehaviors")
            Case "Attachments*"
                AllowSingleSelection("Frm1Attachments")
            ' Every selected row is compared with g_animal as left by setAnimalGlobals; Dog, Dog,
            ' Cat stops with the message. With nothing selected the loop is empty, and
            ' AllowMultipleSelection reports it.
            Case "Behaviors**"
                ' The behaviours offered are those of one animal type.
                For Each row As DataGridViewRow In DgvAnimals.SelectedRows
                    If CStr(row.Cells("animal").Value) <> g_animal Then
                        lblMessage.Text = "All the animals selected must be of the same type"
                        Exit Sub
                    End If
                Next
                AllowMultipleSelection("Frm1MultipleAnimalBehaviors")
            Case "Relocate**"
                AllowMultipleSelection("Frm1Relocate")
            Case "Diary**"
                AllowMultipleSelection("Frm1Diary")
            ' Needs no selected animal.
            Case "Wide Exposure"
                g_objectIdentification = String.Empty
                g_navChoice = "Frm1PetSites"
                forwardNav(g_navChoice)
            ' Other items do nothing further, although DoComboBoxPreNav has already reset the
            ' globals.
            Case Else
        End Select
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_animalIdentification = String.Empty
        g_animalPhoto = Nothing
        g_requestingForm = Me.Name
        g_mode = "addNew"
        ' g_animalMode tells Frm1Animal to add rather than edit.
        g_animalMode = "addNew"
        g_navChoice = "Frm1Animal"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' g_recordID is set only for a single selection; AllowSingleSelection gives the message in
        ' the other cases.
        DoComboBoxPreNav()
        If g_animalIDs.Count = 1 Then
            g_recordID = CLng(g_animalIDs(0))
            g_animalMode = "edit"
        End If
        AllowSingleSelection("Frm1EditAnimal")
    End Sub

    Private Sub DgvAnimals_DoubleClick(sender As Object, e As EventArgs) Handles DgvAnimals.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' An animal is deleted only while its history holds nothing beyond the Birth and Intake
    ''' recorded when it was added (getRecsToDetermineDeletion reads g_animalIDs(0)).
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Only the ID and name lists are filled here; setAnimalGlobals is not run.
        PopulateAnimalIds()
        Select Case g_animalIDs.Count
            Case 0
                lblMessage.Text = "Please select an animal"
                Exit Sub
            Case Is > 1
                lblMessage.Text = "Please select only one animal"
                Exit Sub
        End Select

        Dim animalName As String = g_animalNames(0)
        Dim ds As DataSet = animalMilestoneDB.getRecsToDetermineDeletion("dtAnimalMilestones")
        If ds IsNot Nothing Then
            ' Any milestone other than Birth or Intake blocks the deletion. If the query returns
            ' Nothing, no check is made and the confirmation follows.
            For Each row As DataRow In ds.Tables("dtAnimalMilestones").Rows
                Select Case CStr(row("milestoneType"))
                    Case "Birth", "Intake"
                    Case Else
                        lblMessage.Text = animalName & " has milestones after intake and cannot be deleted"
                        Exit Sub
                End Select
            Next
        End If

        If MessageBox.Show("Confirm deletion of " & animalName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' The animal's artifacts are deleted first, before and regardless of the DeleteAnimal
        ' result.
        artifactsDB.DeleteArtifactByAnimalId(CInt(g_animalIDs(0)))
        If animalsDB.DeleteAnimal(CInt(g_animalIDs(0))) Then
            lblMessage.Text = animalName & " Deleted"
        Else
            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
        End If
        ' The lists are cleared so no deleted ID is handed on, and the refresh reloads the grid
        ' with nothing selected.
        g_animalIDs.Clear()
        g_animalNames.Clear()
        refreshDgvAnimals()
    End Sub

    Private Sub CmdRepopulate_Click(sender As Object, e As EventArgs) Handles cmdRepopulate.Click
        lblMessage.Text = String.Empty
        ' Each click switches between current and former residents, and the button text names the
        ' set not shown.
        If g_populationControl = True Then
            g_populationControl = False
            cmdRepopulate.Text = "Show Current Residents"
        Else
            g_populationControl = True
            cmdRepopulate.Text = "Show Former Residents"
        End If
        refreshDgvAnimals()
    End Sub

    Private Sub TxtboxAnimalName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxAnimalName.TextChanged
        ' Each keystroke narrows the dtAnimals rows shown in the grid by animalName.
        gridFilter(TxtboxAnimalName, "animalName", dsAnimals, "dtAnimals", DgvAnimals)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
