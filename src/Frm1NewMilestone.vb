''' <summary>
''' Records a new milestone, such as an adoption, foster, loss or transfer, for the animals listed
''' in g_animalIDs, writing one record per animal. On load the form either restores a screen state
''' saved in cMilestoneScreenVariables or reads each animal's latest milestone, enables only the
''' choices that may follow it and pre-checks a default. Checking a choice fires its handler, which
''' sets which inputs can be used and, for milestones linked to a person, reloads the people grid
''' through GetThePeopleGrid. Saving runs ValidData first, because it sets m_milestoneType, which
''' getPersonIDForRecord needs. It then inserts and updates a record for each animal and navigates
''' back. The person buttons store the screen state before leaving, so the form can be rebuilt when
''' the user returns.
''' </summary>
Public Class Frm1NewMilestone
    ''' <summary>
    ''' Holds the milestone type that ValidData takes from the checked radio button.
    ''' getPersonIDForRecord branches on it, so it only has a meaningful value after ValidData has
    ''' run.
    ''' </summary>
    Private m_milestoneType As String = String.Empty
    Private m_personID As Long = 0 'usually, the form initialized with a personID of zero (i.e., the statement dummy = (IDofSystemRecord)
    ''' <summary>
    ''' Backs the people grid. GetThePeopleGrid replaces it on every reload, and the last-name
    ''' filter reads from it.
    ''' </summary>
    Private dsPeople As DataSet = New DataSet
    ''' <summary>
    ''' Copied from g_requestingForm when the form loads.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Set by GetLastMilestoneInfo. When several animals are chosen, it holds the type of the final
    ''' animal's last record, because each pass of the loop overwrites it.
    ''' </summary>
    Private M_lastMilestone As String = String.Empty
    ''' <summary>
    ''' Holds the date of that same last record and is overwritten for each animal in the same way
    ''' as M_lastMilestone.
    ''' </summary>
    Private M_lastMilestoneDate As Date = "1900-01-01"
    Private M_lowestAllowableDate As String = "1900-01-01"
    ''' <summary>
    ''' True when the final animal examined by GetLastMilestoneInfo has a last milestone that leaves
    ''' it at the facility. determineRadioButtonStates branches on this value.
    ''' </summary>
    Private M_available As Boolean = False

    'track changes
    Private m_initialAdoption As Boolean = False
    ''' <summary>
    ''' These snapshot fields are filled by SetInitialValues at the end of loading and compared by
    ''' CheckForFormChanges when the form is closed. Each flag starts False and is only ever set to
    ''' True.
    ''' </summary>
    Private m_initialAdoptionReturn As Boolean = False
    Private m_initialFoster As Boolean = False
    Private m_initialFosterReturn As Boolean = False
    Private m_initialLost As Boolean = False
    Private m_initialFound As Boolean = False
    Private m_initialReleased As Boolean = False
    Private m_initialDeath As Boolean = False
    Private m_initialNote As Boolean = False
    Private m_initialReturnToOwner As Boolean = False
    Private m_initialReintake As Boolean = False
    Private m_initialTransfer As Boolean = False
    ''' <summary>
    ''' Starts as today's date but is overwritten by the snapshot with the date picker's value, with
    ''' its time removed.
    ''' </summary>
    Private m_initialDate As Date = Today.Date
    Private m_initialAmount As String = String.Empty
    Private m_initialNotes As String = String.Empty

    'If a single animal whose last milestone is adoption, then an adoption return milestone is default choice
    'So if the last milestone is a loss the only milestone available is found (at the rescue)

    Private Sub Frm1NewMilestone_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure during loading, including a database read in GetLastMilestoneInfo, is logged
        ' and reported here. The form stays open in whatever state it had reached.
        Try
            lblTitle.Text = "New Milestone"
            SetFormCommonCode()
            ' setMilestoneScreenVariables raises active before the form navigates away. True
            ' therefore means the user is coming back, and the previous choices are restored
            ' instead of being recomputed from the milestone history.
            If cMilestoneScreenVariables.active = True Then
                'the form is revisited from editing a person and buttons are repopulated
                cMilestoneScreenVariables.active = False
                ' Checking a button here fires its CheckedChanged handler, which may reload the
                ' people grid and empty the amount box. That is why the amount, date and notes are
                ' restored only after the buttons.
                If cMilestoneScreenVariables.milestone = "Adoption" Then rbAdoption.Checked = True
                If cMilestoneScreenVariables.milestone = "Adoption Return" Then rbAdoptionReturn.Checked = True
                If cMilestoneScreenVariables.milestone = "Foster" Then rbFoster.Checked = True
                If cMilestoneScreenVariables.milestone = "Foster Return" Then rbFosterReturn.Checked = True
                If cMilestoneScreenVariables.milestone = "Lost" Then rbLost.Checked = True
                If cMilestoneScreenVariables.milestone = "Found" Then rbFound.Checked = True
                If cMilestoneScreenVariables.milestone = "Released" Then rbReleased.Checked = True
                If cMilestoneScreenVariables.milestone = "Death" Then rbDeath.Checked = True
                If cMilestoneScreenVariables.milestone = "Note" Then rbNote.Checked = True
                If cMilestoneScreenVariables.milestone = "Returned to Owner" Then rbReturnedToOwner.Checked = True
                If cMilestoneScreenVariables.milestone = "Transfer" Then rbTransfer.Checked = True

                TxtboxAmount.Text = cMilestoneScreenVariables.amount
                dtpDate.Value = cMilestoneScreenVariables.milestoneDate
                TxtboxNotes.Text = cMilestoneScreenVariables.notes
            Else
                'active is false
                determineRadioButtonStates()
                'lastMilestone is available and if the state of the last milestone is Adoption
                'the return is highlighted
                dtpDate.Value = Date.Today
            End If
            ' The date picker cannot go past today, so no milestone can be dated in the future.
            dtpDate.MaxDate = Today
            ' checkAppropriateMilestone, called inside determineRadioButtonStates, has already
            ' read g_milestone. Clearing it here stops an old choice from preselecting a button
            ' the next time the form opens.
            g_milestone = String.Empty
            ' Selecting the name box and then focusing Save leaves the focus on Save. With
            ' AcceptButton set, pressing Enter runs BtnSave_Click.
            TxtboxLastName.Select()
            BtnSave.Focus()
            Me.AcceptButton = BtnSave
            ' Taken last, so the snapshot includes the defaults chosen by code. Closing without
            ' touching anything therefore does not prompt to save.
            SetInitialValues()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1NewMilestone.Frm1NewMilestone_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared form setup. It pulls the animal label, photo, requesting form and pending
    ''' message from globals, registers the form name in g_inputForms, and lays out the title and
    ''' message labels.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Me.Icon = Icon
        ' Drops the first four characters of the form name for the title bar. For this form,
        ' Frm1NewMilestone becomes NewMilestone.
        Dim xx As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & xx
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Enables only the milestones that may follow the animals' latest recorded milestone, then
    ''' pre-checks a likely choice. Every button except Note starts disabled, and Note's own handler
    ''' immediately unchecks it.
    ''' </summary>
    Private Sub determineRadioButtonStates()
        ' Always True, so only the first branch of the inner Select Case below ever runs.
        Dim blnOnForm As Boolean = True
        rbAdoption.Enabled = False
        rbAdoptionReturn.Enabled = False
        rbFoster.Enabled = False
        rbFosterReturn.Enabled = False
        rbLost.Enabled = False
        rbFound.Enabled = False
        rbNote.Enabled = True 'this is true mostly when populating from history screen and default otherwise
        rbDeath.Enabled = False
        rbReleased.Enabled = False
        rbReturnedToOwner.Enabled = False
        rbReIntake.Enabled = False
        rbTransfer.Enabled = False
        ' Must run before the Select Case, because it sets M_available and M_lastMilestone from
        ' the database.
        GetLastMilestoneInfo()
        ' Example: for one animal whose last record is Foster, M_available is True, the six
        ' general choices are enabled, and Foster Return is enabled and checked.
        Select Case M_available
            Case False 'last milestone is adoption made at a rescue but at least one animal has been adopted
                ' Only Adoption, Lost, Returned to Owner, Transfer, Released, Death, Note or an
                ' unlisted type can arrive here. Death, Note and any unlisted type leave every
                ' button except Note disabled.
                Select Case M_lastMilestone
                    Case "Adoption"
                        rbAdoptionReturn.Enabled = True
                        ' Checking this button fires rbAdoptionReturn_CheckedChanged, which
                        ' reselects the people held in g_peopleIDs and locks the grid.
                        rbAdoptionReturn.Checked = True
                        'when last milestone is adoption, then adoption return, death and reintake are enabled
                        rbDeath.Enabled = True
                        rbReIntake.Enabled = True

                    Case "Lost"
                        rbFound.Enabled = True
                        rbFound.Checked = True
                    Case "Returned to Owner", "Transfer", "Released" 'all animals are not available
                        rbReIntake.Enabled = True
                        'the animal is not available but the last milestone is not adoption and only one animal was selected
                        'and the single animal (at the rescue apparently) has not been adopted
                        rbReIntake.Checked = True
                    Case "Death"
                        'there is no milestone depiction available in this case
                    Case Else
                        'All milestones are deadened
                        'the note can be enabled at will thrpugh historical views of animal but can never be the last milestone'
                End Select
            Case True 'At least one animal is at the facility
                Select Case blnOnForm
                    Case True
                        rbAdoption.Enabled = True
                        rbLost.Enabled = True
                        rbDeath.Enabled = True
                        rbReturnedToOwner.Enabled = True
                        rbTransfer.Enabled = True
                        rbReleased.Enabled = True
                        ' The last type also picks the default. After Foster, Foster Return is
                        ' added and checked. After Foster Return, Foster is enabled and Adoption
                        ' is checked. After an intake, adoption return or found record, Adoption
                        ' is checked and Foster is enabled.
                        Select Case M_lastMilestone
                            Case "Foster Return"
                                rbAdoption.Checked = True
                                rbFoster.Enabled = True
                            Case "Foster"
                                rbFosterReturn.Enabled = True
                                rbFosterReturn.Checked = True
                            Case "Intake", "Adoption Return", "Found", "ReIntake"
                                rbAdoption.Checked = True
                                rbFoster.Enabled = True
                            Case "Note"
                                'leave this code in as a placeholder so that possible logic can be added here 
                                'in the future when loggick is completed
                        End Select
                    Case Else
                        'do nothing for the time being but if at least one animal is at the facility but NOT all 
                        'animals then maybe just maybe some milestones here need to be enabled
                End Select
        End Select
        ' Runs last, so a milestone requested through g_milestone overrides the default checked
        ' above.
        checkAppropriateMilestone()
    End Sub

    ''' <summary>
    ''' Reads every chosen animal's milestone history and keeps the type and date of the final row.
    ''' The fields are overwritten on each pass, so the result reflects the last animal in
    ''' g_animalIDs. Example: if the first animal's last record is Foster and the second's is
    ''' Adoption, M_available ends False and M_lastMilestone is Adoption.
    ''' </summary>
    Private Sub GetLastMilestoneInfo()
        Dim dsMilestoneRecsForAnAnimal As DataSet
        Dim intRowCount As Integer
        Dim dtMax As Date = CDate("1900/01/01")
        For i As Integer = 0 To g_animalIDs.Count - 1
            dsMilestoneRecsForAnAnimal = animalMilestoneDB.GetMilestoneRecsForSingleAnimal("dtMilestoneRecsForAnAnimal", g_animalIDs.Item(i))
            intRowCount = dsMilestoneRecsForAnAnimal.Tables("dtMilestoneRecsForAnAnimal").Rows.Count
            ' Treats the final row as the latest record, relying on the order in which the query
            ' returns rows. An animal with no rows gives an index of -1, which throws, and the
            ' form's load handler catches the exception.
            M_lastMilestone = dsMilestoneRecsForAnAnimal.Tables("dtMilestoneRecsForAnAnimal").Rows(intRowCount - 1)("milestoneType")
            M_lastMilestoneDate = dsMilestoneRecsForAnAnimal.Tables("dtMilestoneRecsForAnAnimal").Rows(intRowCount - 1)("milestoneDate")
            If M_lastMilestoneDate > dtMax Then
                dtMax = M_lastMilestoneDate
            End If
            Select Case M_lastMilestone
                ' These types leave the animal at the facility. Any other type, such as Adoption,
                ' Lost or Death, marks it as not available.
                Case "Intake", "Adoption Return", "Foster", "Foster Return", "Found", "ReIntake"
                    'at least one animal is at the facility
                    M_available = True
                    Continue For
                Case Else
                    M_available = False
                    Continue For
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Selects each grid row whose first cell matches an ID in g_peopleIDs, then scrolls the grid
    ''' to the first selected row. With an empty list, nothing is changed.
    ''' </summary>
    Private Sub SelectRows()
        'the rowindex of the row selected (selected = true) is never the absolute row index

        'all the previouly selected rescues are reselected
        'from the dgv.rows collection we need to find the rowIndex for the rescue ID in g_rescueIDs
        'then the dgvPeople.Rows.Item(rowIndex of of rescue ID).Cells(0).Value = to this rescueID it is set to true
        Dim foundFlag As Boolean
        If g_peopleIDs.Count = 0 Then
            Exit Sub
        End If
        'the rescueIDs are reselected
        For i As Integer = 0 To g_peopleIDs.Count - 1
            foundFlag = False
            For j As Integer = 0 To DgvPeople.RowCount - 1
                ' Rows are matched on the value of the first cell. An ID with no matching row
                ' leaves nothing selected for it.
                If g_peopleIDs(i) = DgvPeople.Rows(j).Cells(0).Value Then
                    DgvPeople.Rows(j).Selected = True
                    foundFlag = True
                    Exit For
                End If
            Next
        Next
        'The first selected row number is used to position the dataGrid (the rowname is not available)
        For k As Integer = 0 To DgvPeople.RowCount - 1
            If DgvPeople.Rows.Item(k).Selected = True Then
                DgvPeople.FirstDisplayedScrollingRowIndex = k
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks the button named by g_milestone, which fires that button's handler. An empty or
    ''' unlisted value, such as ReIntake, changes nothing.
    ''' </summary>
    Private Sub checkAppropriateMilestone()
        If g_milestone = "Adoption" Then
            rbAdoption.Checked = True
        ElseIf g_milestone = "Adoption Return" Then
            rbAdoptionReturn.Checked = True
        ElseIf g_milestone = "Foster" Then
            rbFoster.Checked = True
        ElseIf g_milestone = "Foster Return" Then
            rbFosterReturn.Checked = True
        ElseIf g_milestone = "Lost" Then
            rbLost.Checked = True
        ElseIf g_milestone = "Found" Then
            rbFound.Checked = True
        ElseIf g_milestone = "Released" Then
            rbReleased.Checked = True
        ElseIf g_milestone = "Death" Then
            rbDeath.Checked = True
        ElseIf g_milestone = "Note" Then
            rbNote.Checked = True
        ElseIf g_milestone = "Returned to Owner" Then
            rbReturnedToOwner.Checked = True
        ElseIf g_milestone = "Transfer" Then
            rbTransfer.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses which kind of entity the people list shows, loads that list and binds it to the
    ''' grid. Select Case True matches the first Case whose comparison is True. Transfer, or
    ''' ReIntake after a Transfer, therefore lists rescues, and every other choice lists persons.
    ''' </summary>
    Private Sub GetThePeopleGrid()
        Dim blnMade As Boolean = True
        Select Case blnMade 'the milestone has already been established
            Case True = rbTransfer.Checked
                g_entityType = "Rescue"
            Case True = rbReIntake.Checked
                Select Case M_lastMilestone
                    Case "Transfer"
                        g_entityType = "Rescue"

                    Case Else
                        g_entityType = "Person"
                End Select
            Case Else
                g_entityType = "Person"
        End Select
        ' g_entityType is set just before this call, which receives only the table name.
        dsPeople = peopleDB.GetPeopleByEntityType("dtPeople")
        Fillgrid(dsPeople)
    End Sub

    ''' <summary>
    ''' Binds the dtPeople table and sets column widths and headers by column name, so each named
    ''' column must exist in the table. The ID column is hidden but still present, and other methods
    ''' read the first cell of each row.
    ''' </summary>
    Private Sub Fillgrid(dsPeople)
        With DgvPeople
            .DataSource = dsPeople.Tables("dtPeople")
        End With

        With DgvPeople.Columns("ID")
            .Visible = False
        End With

        With DgvPeople.Columns("lastName")
            .Width = 85
            .HeaderText = "Last Name"
        End With

        With DgvPeople.Columns("firstName")
            .Width = 85
            .HeaderText = "First Name"
        End With

        With DgvPeople.Columns(("street"))
            .Width = 110
            .HeaderText = "Street"
        End With

        With DgvPeople.Columns(("street2"))
            .Width = 110
            .HeaderText = "Street2"
        End With

        With DgvPeople.Columns(("city"))
            .Width = 75
            .HeaderText = "City"
        End With

        With DgvPeople.Columns(("state"))
            .Width = 40
            .HeaderText = "State"
        End With

        With DgvPeople.Columns(("zip"))
            .Width = 75
            .HeaderText = "Zip"
        End With

        With DgvPeople.Columns(("phone"))
            .Width = 75
            .HeaderText = "Phone"
        End With

        With DgvPeople.Columns(("email"))
            .Width = 75
            .HeaderText = "Email"
        End With

        With DgvPeople.Columns(("mailList"))
            .Width = 68
            .HeaderText = "Mail List"
        End With

        With DgvPeople.Columns(("notes"))
            .Width = 200
            .HeaderText = "Notes"
        End With
    End Sub

    ''' <summary>
    ''' Each keystroke re-filters the grid on the lastName column of dsPeople through the shared
    ''' gridFilter routine.
    ''' </summary>
    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    ''' <summary>
    ''' Adoption needs a person and allows an amount. The name filter, grid and amount box are
    ''' therefore enabled, and a fresh people list is loaded with nothing selected.
    ''' </summary>
    Private Sub rbAdoption_CheckedChanged(sender As Object, e As EventArgs) Handles rbAdoption.CheckedChanged
        ' CheckedChanged also fires when a button is cleared, so this handler and every other one
        ' only does its work while its button is checked.
        If rbAdoption.Checked Then
            TxtboxLastName.Enabled = True
            lblDetails.Text = "Notes"
            TxtboxLastName.Focus()
            DgvPeople.Enabled = True
            TxtboxAmount.Enabled = True
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' The grid is reloaded and cleared, SelectRows picks the people still held in g_peopleIDs, and
    ''' then the grid is locked, so the return stays tied to those people. The asterisk on the Notes
    ''' label matches the notes rule in ValidData.
    ''' </summary>
    Private Sub rbAdoptionReturn_CheckedChanged(sender As Object, e As EventArgs) Handles rbAdoptionReturn.CheckedChanged
        If rbAdoptionReturn.Checked Then
            'the logic here handles the case of the last milestone is adoption and there should only be one animal selected
            'and the animal is then available
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes*"
            TxtboxAmount.Enabled = True
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            dtpDate.Focus()
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
            SelectRows() 'under these conditions the one and only animal was adopted from the people selected
            DgvPeople.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Foster links a person but takes no amount, so the amount box is disabled and emptied.
    ''' </summary>
    Private Sub rbFoster_CheckedChanged(sender As Object, e As EventArgs) Handles rbFoster.CheckedChanged
        If rbFoster.Checked Then
            TxtboxLastName.Enabled = True
            TxtboxLastName.Focus()
            lblDetails.Text = "Notes"
            DgvPeople.Enabled = True
            TxtboxAmount.Enabled = False
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Works like an adoption return but takes no amount. The grid shows the people in g_peopleIDs
    ''' and cannot be changed.
    ''' </summary>
    Private Sub rbFosterReturn_CheckedChanged(sender As Object, e As EventArgs) Handles rbFosterReturn.CheckedChanged
        If rbFosterReturn.Checked Then
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes"
            TxtboxAmount.Enabled = False
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            dtpDate.Focus()
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
            SelectRows()
            DgvPeople.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lost involves no person, so the grid is locked and cleared and no people are loaded. The
    ''' starred Notes label reflects that ValidData requires notes for this type.
    ''' </summary>
    Private Sub rbLost_CheckedChanged(sender As Object, e As EventArgs) Handles rbLost.CheckedChanged
        If rbLost.Checked Then
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes*"
            DgvPeople.Enabled = False
            TxtboxAmount.Enabled = False
            dtpDate.Enabled = True
            dtpDate.Focus()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same setup as Lost. It is the only choice enabled when the last milestone is Lost.
    ''' </summary>
    Private Sub rbFound_CheckedChanged(sender As Object, e As EventArgs) Handles rbFound.CheckedChanged
        If rbFound.Checked Then
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes*"
            DgvPeople.Enabled = False
            dtpDate.Enabled = True
            dtpDate.Focus()
            TxtboxAmount.Enabled = False
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Death also requires notes and involves no person. getPersonIDForRecord gives its record the
    ''' system record ID.
    ''' </summary>
    Private Sub rbDeath_CheckedChanged(sender As Object, e As EventArgs) Handles rbDeath.CheckedChanged
        If rbDeath.Checked Then
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes*"
            DgvPeople.Enabled = False
            TxtboxAmount.Enabled = False
            dtpDate.Enabled = True
            dtpDate.Focus()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Released involves no person and, unlike Lost, does not require notes.
    ''' </summary>
    Private Sub rbReleased_CheckedChanged(sender As Object, e As EventArgs) Handles rbReleased.CheckedChanged
        If rbReleased.Checked Then
            TxtboxLastName.Enabled = False
            lblDetails.Text = "Notes"
            DgvPeople.Enabled = False
            TxtboxAmount.Enabled = False
            dtpDate.Enabled = True
            dtpDate.Focus()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Notes can no longer be recorded. Checking this button shows a message and unchecks it again,
    ''' which fires this handler a second time with Checked set to False.
    ''' </summary>
    Private Sub rbNote_CheckedChanged(sender As Object, e As EventArgs) Handles rbNote.CheckedChanged
        If rbNote.Checked Then
            lblMessage.Text = "Notes no longer operable, use Diary instead"
            rbNote.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Returned to Owner needs a person chosen from the grid and allows an amount.
    ''' </summary>
    Private Sub rbReturnedToOwner_CheckedChanged(sender As Object, e As EventArgs) Handles rbReturnedToOwner.CheckedChanged
        If rbReturnedToOwner.Checked Then
            TxtboxLastName.Enabled = True
            lblDetails.Text = "Notes"
            TxtboxLastName.Focus()
            DgvPeople.Enabled = True
            TxtboxAmount.Enabled = True 'this person is NOT referring for a bonus here
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            ' The later focus call wins, so the cursor lands in the date picker rather than the
            ' name box.
            dtpDate.Focus()
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' ReIntake reloads the list, showing rescues when the last milestone was Transfer. It then
    ''' reselects the people in g_peopleIDs and locks the grid, so the name box is enabled but the
    ''' selection cannot be changed.
    ''' </summary>
    Private Sub rbReIntake_CheckedChanged(sender As Object, e As EventArgs) Handles rbReIntake.CheckedChanged
        If rbReIntake.Checked Then
            TxtboxLastName.Enabled = True
            TxtboxLastName.Focus()
            lblDetails.Text = "Notes"
            TxtboxAmount.Enabled = True 'Bonuses although unlikely can be in the picture here
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
            SelectRows()
            DgvPeople.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Transfer lists rescues rather than persons. An empty list means no receiving rescue exists
    ''' yet, and the message points the user to the add button.
    ''' </summary>
    Private Sub rbTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles rbTransfer.CheckedChanged
        If rbTransfer.Checked Then
            TxtboxLastName.Enabled = True
            TxtboxLastName.Focus()
            lblDetails.Text = "Notes"
            DgvPeople.Enabled = True
            TxtboxAmount.Enabled = True 'I do not think a bonus for a transfer is possible here but I will leave it
            TxtboxAmount.Text = String.Empty
            dtpDate.Enabled = True
            GetThePeopleGrid()
            DgvPeople.ClearSelection()
            If DgvPeople.RowCount = 0 Then
                lblMessage.Text = "You must enter the receiving rescue.  Click the blue '+' button"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes every key press on the form to the shared frmKeyDown routine, together with the Close
    ''' and Save buttons.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' Checks the input in a fixed order and stops with a message at the first failure: milestone
    ''' choice, person selection, date sequence for each animal, amount, then notes. It also sets
    ''' m_milestoneType, which BtnSave_Click later needs through getPersonIDForRecord.
    ''' </summary>
    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        Dim dtMilestoneDate As Date

        'validate milestone
        Select Case True
            ' The first checked button in this order decides the type. With no button checked, the
            ' method fails here.
            Case rbAdoption.Checked
                m_milestoneType = "Adoption"
            Case rbAdoptionReturn.Checked
                m_milestoneType = "Adoption Return"
            Case rbFoster.Checked
                m_milestoneType = "Foster"
            Case rbFosterReturn.Checked
                m_milestoneType = "Foster Return"
            Case rbLost.Checked
                m_milestoneType = "Lost"
            Case rbFound.Checked
                m_milestoneType = "Found"
            Case rbNote.Checked
                m_milestoneType = "Note"
            Case rbReleased.Checked
                m_milestoneType = "Released"
            Case rbDeath.Checked
                m_milestoneType = "Death"
            Case rbReturnedToOwner.Checked
                m_milestoneType = "Returned to Owner"
            Case rbReIntake.Checked
                m_milestoneType = "ReIntake"
            Case rbTransfer.Checked
                m_milestoneType = "Transfer"
            Case Else
                lblMessage.Text = "You must indicate a milestone"
                grpboxActions.Focus()
                Return False
        End Select

        'validate people
        Select Case True
            ' Adoption, Returned to Owner and Foster need at least one selected grid row, and any
            ' selection count above zero passes.
            Case rbAdoption.Checked = True, rbReturnedToOwner.Checked = True, rbFoster.Checked = True
                If DgvPeople.SelectedRows.Count = 0 Then
                    If rbTransfer.Checked Then
                        lblMessage.Text = "Please select the rescue, shelter, or sanctuary"
                    Else
                        lblMessage.Text = "Please select a PCO"
                    End If
                    Return False
                End If
            ' Transfer needs a selected rescue. Choices not listed here, such as the return types,
            ' pass this step without a selection.
            Case rbTransfer.Checked = True
                If DgvPeople.SelectedRows.Count = 0 Then
                    lblMessage.Text = "Please select the rescue, shelter, or sanctuary"
                    Return False
                End If
        End Select

        'validate date
        dtMilestoneDate = dtpDate.Value.Date
        ' g_animalID is set before each call, because validateSequencing receives only the mode
        ' letter, the date and the type. The first animal whose sequence is rejected stops
        ' validation, and the explanation arrives in g_message.
        For i As Integer = 0 To g_animalIDs.Count - 1
            g_animalID = g_animalIDs.Item(i)
            If Not animalMilestoneDB.validateSequencing("C", dtMilestoneDate, m_milestoneType) Then
                lblMessage.Text = g_message
                dtpDate.Focus()
                Return False
            End If
        Next

        'validate amount
        If TxtboxAmount.Text.Trim.Length = 0 Then
        Else
            ' An empty amount is accepted and later saved as zero. Any other value must pass
            ' IsNumeric.
            If Not IsNumeric(TxtboxAmount.Text) Then
                lblAmount.ForeColor = Color.Red
                lblMessage.Text = "Invalid Amount"
                TxtboxAmount.Focus()
                Return False
            End If
        End If

        'validate notes
        Select Case m_milestoneType
            ' These types require notes. The label turns red for them whether or not notes were
            ' entered, and it returns to the normal color for all other types.
            Case "Adoption Return", "Lost", "Found", "Note", "Death"
                lblDetails.ForeColor = Color.Red
                If TxtboxNotes.Text.Trim.Length = 0 Then
                    lblMessage.Text = "You must enter notes"
                    TxtboxNotes.Focus()
                    Return False
                End If
            Case Else
                lblDetails.ForeColor = SystemColors.ControlText
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Takes a snapshot of the current choice, date, amount and notes for CheckForFormChanges. Text
    ''' is trimmed and the date has its time removed, the same way the comparison reads them.
    ''' </summary>
    Private Sub SetInitialValues()
        'set all initial values
        If rbAdoption.Checked Then m_initialAdoption = True
        If rbAdoptionReturn.Checked Then m_initialAdoptionReturn = True
        If rbFoster.Checked Then m_initialFoster = True
        If rbFosterReturn.Checked Then m_initialFosterReturn = True
        If rbLost.Checked Then m_initialLost = True
        If rbFound.Checked Then m_initialFound = True
        If rbReleased.Checked Then m_initialReleased = True
        If rbDeath.Checked Then m_initialDeath = True
        If rbNote.Checked Then m_initialNote = True
        If rbReturnedToOwner.Checked Then m_initialReturnToOwner = True
        If rbReIntake.Checked Then m_initialReintake = True
        If rbTransfer.Checked Then m_initialTransfer = True
        m_initialDate = dtpDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns True at the first difference from the snapshot: any button whose checked state
    ''' differs, then the date, the amount or the notes. Example: if the form opened with Adoption
    ''' checked and the user picks Foster, rbAdoption is now False against an initial True, so the
    ''' first comparison returns True. Added leading or trailing spaces do not count as a change.
    ''' </summary>
    Private Function CheckForFormChanges()
        Dim blnCurrentRBStatus As Boolean = False
        'check for any changes
        If rbAdoption.Checked Then
            blnCurrentRBStatus = True
        Else
            blnCurrentRBStatus = False
        End If
        If blnCurrentRBStatus <> m_initialAdoption Then Return True
        Dim blnCurrentRBStatusAdoptionReturn As Boolean = False
        If rbAdoptionReturn.Checked Then
            blnCurrentRBStatusAdoptionReturn = True
        Else
            blnCurrentRBStatusAdoptionReturn = False
        End If
        If blnCurrentRBStatusAdoptionReturn <> m_initialAdoptionReturn Then Return True
        Dim blnCurrentRBStatusFoster As Boolean = False
        If rbFoster.Checked Then
            blnCurrentRBStatusFoster = True
        Else
            blnCurrentRBStatusFoster = False
        End If
        If blnCurrentRBStatusFoster <> m_initialFoster Then Return True
        Dim blnCurrentRBStatusFosterReturn As Boolean = False
        If rbFosterReturn.Checked Then
            blnCurrentRBStatusFosterReturn = True
        Else
            blnCurrentRBStatusFosterReturn = False
        End If
        If blnCurrentRBStatusFosterReturn <> m_initialFosterReturn Then Return True
        Dim blnCurrentRBStatusLost As Boolean = False
        If rbLost.Checked Then
            blnCurrentRBStatusLost = True
        Else
            blnCurrentRBStatusLost = False
        End If
        If blnCurrentRBStatusLost <> m_initialLost Then Return True
        Dim blnCurrentRBStatusFound As Boolean = False
        If rbFound.Checked Then
            blnCurrentRBStatusFound = True
        Else
            blnCurrentRBStatusFound = False
        End If
        If blnCurrentRBStatusFound <> m_initialFound Then Return True
        Dim blnCurrentRBStatusReleased As Boolean = False
        If rbReleased.Checked Then
            blnCurrentRBStatusReleased = True
        Else
            blnCurrentRBStatusReleased = False
        End If
        If blnCurrentRBStatusReleased <> m_initialReleased Then Return True
        Dim blnCurrentRBStatusDeath As Boolean = False
        If rbDeath.Checked Then
            blnCurrentRBStatusDeath = True
        Else
            blnCurrentRBStatusDeath = False
        End If
        If blnCurrentRBStatusDeath <> m_initialDeath Then Return True
        Dim blnCurrentRBStatusNote As Boolean = False
        If rbNote.Checked Then
            blnCurrentRBStatusNote = True
        Else
            blnCurrentRBStatusNote = False
        End If
        If blnCurrentRBStatusNote <> m_initialNote Then Return True
        Dim blnCurrentRBStatusReturnToOwner As Boolean = False
        If rbReturnedToOwner.Checked Then
            blnCurrentRBStatusReturnToOwner = True
        Else
            blnCurrentRBStatusReturnToOwner = False
        End If
        If blnCurrentRBStatusReturnToOwner <> m_initialReturnToOwner Then Return True
        Dim blnCurrentRBStatusReintake As Boolean = False
        If rbReIntake.Checked Then
            blnCurrentRBStatusReintake = True
        Else
            blnCurrentRBStatusReintake = False
        End If
        If blnCurrentRBStatusReintake <> m_initialReintake Then Return True
        Dim blnCurrentRBStatusTransfer As Boolean = False
        If rbTransfer.Checked Then
            blnCurrentRBStatusTransfer = True
        Else
            blnCurrentRBStatusTransfer = False
        End If
        If blnCurrentRBStatusTransfer <> m_initialTransfer Then Return True

        If dtpDate.Value.Date <> m_initialDate Then Return True
        If TxtboxAmount.Text.Trim <> m_initialAmount Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Finds the person to store on one animal's milestone record, based on m_milestoneType.
    ''' animalIndex picks the animal in g_animalIDs.
    ''' </summary>
    Private Function getPersonIDForRecord(animalIndex) As Long
        'the person for the foster return is the same as for the foster milestone record
        'Note:  the personIDs correspond to:  lostID, foundID, releasedID (no person is associated with each milestone)
        Select Case m_milestoneType
            Case "Adoption", "Foster", "Returned to Owner", "Transfer", "ReIntake" 'the milestone record uses the people selected in Milestone View
                ' Uses the topmost selected row in grid order, stores its ID in g_personID and
                ' appends it to g_peopleIDs. Because BtnSave_Click calls this once per animal,
                ' three animals add the same ID three times.
                If DgvPeople.SelectedRows.Count > 0 Then
                    For i As Integer = 0 To DgvPeople.RowCount - 1
                        If DgvPeople.Rows.Item(i).Selected Then
                            g_personID = DgvPeople.Rows(i).Cells(0).Value
                            g_peopleIDs.Add(DgvPeople.Rows.Item(i).Cells(0).Value)
                            Exit For
                        End If
                    Next
                    Return g_personID
                Else
                    ' With no selection, the function leaves the Select and ends without a Return,
                    ' so it yields 0, the default value for Long.
                    lblMessage.Text = "You must select a PCO"
                    Exit Select
                End If

            Case "Adoption Return", "Foster Return"
                'foster return uses the personID of the foster milestone record (no new foster milestone record is created at return)
                'ditto adoption return
                Dim ds As DataSet = animalMilestoneDB.GetPersonMilestoneRecsForAnAnimal("dtPerson", g_animalIDs(animalIndex))
                Dim personID As Long
                For i As Integer = 0 To ds.Tables("dtPerson").Rows.Count - 1
                    personID = ds.Tables("dtPerson").Rows(i).Item("personID")
                Next
                ds.Clear()
                Return personID

            Case "Lost", "Found", "Note", "Death", "Released"
                'no person is associated with lost, found, note, death, or release milestone records
                Return g_IDofSystemRecord
        End Select
    End Function

    ''' <summary>
    ''' Asks whether to save only when CheckForFormChanges finds a difference. Yes runs the full
    ''' save, which closes the form only if validation and the writes succeed. No discards the
    ''' changes and closes the form, and Cancel leaves it open.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        'check for any changes
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' Clears the shared message so that no old text is carried forward.
                    g_message = String.Empty
                    Me.Close()
            End Select
        Else
            g_message = String.Empty
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Validates the input, confirms any split amount, then writes one milestone per animal and
    ''' updates that animal's record before moving on to the next. The per-animal globals g_animalID
    ''' and g_animalName are set at the top of each pass. On success it stores the newest milestone
    ''' ID in g_recordID and navigates back.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
        Else
            Exit Sub
        End If

        'if more than one animal is selected the amount is split evenly among the animals
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso g_animalIDs.Count > 1 Then
            ' Cancel stops the save before anything is written.
            Select Case MessageBox.Show("The amount of " & TxtboxAmount.Text.Trim & " will be split evenly between the animals.", "Is This Okay", MessageBoxButtons.OKCancel)
                Case DialogResult.OK
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        'record is written for each animal
        'G_personIDs is cleared here because the setting of g_personibs in verify below would otherwise add to this collection
        'and overload a single listBox item in animalName with all names
        g_peopleIDs.Clear()

        ' Each pass builds a new cAnimalMilestones for one animal. g_animalNames must line up
        ' index for index with g_animalIDs.
        For i As Integer = 0 To g_animalIDs.Count - 1
            g_animalID = g_animalIDs.Item(i)
            g_animalName = g_animalNames.Item(i)
            Dim strLocation As String = String.Empty 'some depictions will result in a change to the animal location
            Dim strAvailability As String = "False" 'some milestone depictions will make the animal unavailable
            Dim animal_milestone As New cAnimalMilestones

            'animal maybe used to diplay animal name and identification but otherwise has only an animalID 
            animal_milestone.animal = g_animal
            animal_milestone.milestoneDate = dtpDate.Value.Date
            If TxtboxAmount.Text.Trim.Length = 0 Then
                animal_milestone.amount = 0
            Else
                ' Example: 100 split over 3 animals gives 33.333..., rounded to 33.33 each, so the
                ' stored amounts total 99.99. Math.Round with two digits rounds halves to even, so
                ' 10.25 over 2 animals gives 5.125 and stores 5.12.
                If g_animalIDs.Count > 1 Then
                    Dim one As Decimal = CDec(TxtboxAmount.Text.Trim)
                    Dim two As Integer = g_animalIDs.Count
                    animal_milestone.amount = one / two
                    animal_milestone.amount = Math.Round(animal_milestone.amount, 2)

                Else
                    If g_animalIDs.Count = 1 Then
                        animal_milestone.amount = CDec(TxtboxAmount.Text.Trim)
                    End If
                End If
            End If
            ' Must come after ValidData, because it reads m_milestoneType. For person-linked types
            ' it also refills g_peopleIDs, which was cleared above.
            g_personID = getPersonIDForRecord(i) 'in the case of a Note the personID and rescue ID are zero (0)
            animal_milestone.notes = TxtboxNotes.Text.Trim

            ' The checked button sets the stored type and the confirmation text in g_message. With
            ' several animals the text is generic, and with one animal it uses that animal's name.
            Select Case True
                Case rbAdoption.Checked 'this insert is based only on Adoption or
                    animal_milestone.milestoneType = "Adoption"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Adoption of multiple animals recorded"
                    Else
                        g_message = "Adoption of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strAvailability = "False"
                Case rbAdoptionReturn.Checked
                    animal_milestone.milestoneType = "Adoption Return"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Return of multiple animals recorded"
                    Else
                        g_message = "Return of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strAvailability = "True"
                    strLocation = "At Rescue"
                Case rbFoster.Checked
                    animal_milestone.milestoneType = "Foster"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Foster of multiple animals recorded"
                    Else
                        g_message = "Foster of " & g_animalNames.Item(0) & " recorded"
                    End If
                Case rbFosterReturn.Checked
                    animal_milestone.milestoneType = "Foster Return"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Return of multiple animals recorded"
                    Else
                        g_message = "Return of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strLocation = "At Rescue"
                Case rbLost.Checked
                    animal_milestone.milestoneType = "Lost"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Loss of multiple animals recorded"
                    Else
                        g_message = "Loss of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strAvailability = "False"
                    strLocation = String.Empty
                Case rbFound.Checked 'found conditions
                    animal_milestone.milestoneType = "Found"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Multiple animals found"
                    Else
                        g_message = g_animalNames.Item(0) & " Found"
                    End If
                    strAvailability = "True"
                    strLocation = "At Rescue"
                Case rbReleased.Checked
                    animal_milestone.milestoneType = "Released"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Release of multiple animals recorded"
                    Else
                        g_message = "Release of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strAvailability = "False"
                Case rbDeath.Checked
                    animal_milestone.milestoneType = "Death"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Death of multiple animals recorded"
                    Else
                        g_message = "Death of " & g_animalNames.Item(0) & " recorded"
                    End If
                    strAvailability = "False"
                    strLocation = "Heaven"
                Case rbNote.Checked
                    animal_milestone.milestoneType = "Note"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Note for multiple animals recorded"
                    Else
                        g_message = g_animalNames.Item(0) & " Note Recorded"
                    End If
                Case rbReturnedToOwner.Checked
                    animal_milestone.milestoneType = "Returned to Owner"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Return to Owner of multiple animals recorded"
                    Else
                        g_message = g_animalNames.Item(0) & " Return to Owner Recorded"
                    End If
                    strAvailability = "False"
                Case rbReIntake.Checked
                    animal_milestone.milestoneType = "ReIntake"

                    If g_animalIDs.Count > 1 Then
                        g_message = "Re-Intake of multiple animals recorded"
                    Else
                        g_message = g_animalNames.Item(0) & " ReIntake Recorded"
                    End If
                    strAvailability = "True"
                    strLocation = "At Rescue"
                Case rbTransfer.Checked
                    animal_milestone.milestoneType = "Transfer"
                    If g_animalIDs.Count > 1 Then
                        g_message = "Transfer of multiple animals recorded"
                    Else
                        g_message = g_animalNames.Item(0) & " Transfer Recorded"
                    End If
                    strAvailability = "False"
            End Select



            animal_milestone.personID = g_personID
            animal_milestone.animalID = g_animalID
            'the form is called here for an added milestone from frm1animalDetail_OnClick
            'Or from the lbox_Milestone itemclicked event

            animal_milestone.animalName = g_animalName

            ' A failed insert or update stops the loop and leaves the form open. Records already
            ' written for earlier animals remain in place.
            Dim saved As Boolean = animalMilestoneDB.InsertAnimalMilestone(animal_milestone)
            If Not saved Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' This call receives no arguments and runs right after each insert, while the
            ' per-animal globals still hold the current animal.
            saved = animalMilestoneDB.updateAnimalRecordAfterCUDMilestone()
            If Not saved Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next
        ' Reads back the most recent milestone and keeps its ID in g_recordID when a row comes
        ' back. A Nothing dataset or an empty table leaves g_recordID unchanged.
        Dim ds As DataSet = animalMilestoneDB.GetMostRecentMilestone("dtAnimalMilestones")
        If Not ds Is Nothing Then
            If ds.Tables("dtAnimalMilestones").Rows.Count > 0 Then g_recordID = ds.Tables("dtAnimalMilestones").Rows(0).Item("ID")
        End If
        ' A request that came from this same form is redirected to Frm1Milestones before
        ' backwardNav runs.
        If g_requestingForm = "Frm1NewMilestone" Then g_requestingForm = "Frm1Milestones"
        backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the messages and opens the help page with the system's default handler. If it cannot
    ''' be started, a short notice is shown instead.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://docs.example/User-Guide-V2/adding_and_managing_animal_milestones.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False with a message when the people grid is disabled, as the handlers do for
    ''' choices that take no new person, and returns True otherwise.
    ''' </summary>
    Private Function rbValidation()
        Select Case DgvPeople.Enabled
            Case False
                lblMessage.Text = "Invalid selection for chosen milestone"
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Accepts exactly one entry in g_peopleIDs. Zero entries, or more than one, set a prompt and
    ''' return False.
    ''' </summary>
    Private Function TestForOnePerson() As Boolean
        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Return False
        End If
        If g_peopleIDs.Count > 1 Then
            lblMessage.Text = "Please select only one PCO"
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Writes the checked milestone into g_milestone, the value that checkAppropriateMilestone
    ''' reads to preselect a button. With Transfer, ReIntake or nothing checked, g_milestone is left
    ''' unchanged.
    ''' </summary>
    Private Sub setMilestoneVariable()
        If rbAdoption.Checked Then
            g_milestone = "Adoption"
        ElseIf rbAdoptionReturn.Checked Then
            g_milestone = "Adoption Return"
        ElseIf rbFoster.Checked Then
            g_milestone = "Foster"
        ElseIf rbFosterReturn.Checked Then
            g_milestone = "Foster Return"
        ElseIf rbLost.Checked Then
            g_milestone = "Lost"
        ElseIf rbFound.Checked Then
            g_milestone = "Found"
        ElseIf rbReleased.Checked Then
            g_milestone = "Released"
        ElseIf rbDeath.Checked Then
            g_milestone = "Death"
        ElseIf rbNote.Checked Then
            g_milestone = "Note"
        ElseIf rbReturnedToOwner.Checked Then
            g_milestone = "Returned to Owner"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds g_peopleIDs and g_peopleNames from the selected grid rows in row order, taking the
    ''' first cell as the ID and the second cell as the name. With no rows, both lists end up empty.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add((DgvPeople.Rows(i).Cells(0).Value))
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Entering the milestone group clears any message left on the form.
    ''' </summary>
    Private Sub grpboxActions_Enter(sender As Object, e As EventArgs) Handles grpboxActions.Enter
        lblMessage.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Saves the checked milestone, amount, date and notes in cMilestoneScreenVariables and raises
    ''' active, so the next load of this form restores them instead of recomputing defaults. The
    ''' date is saved with its time part, unlike in the change snapshot.
    ''' </summary>
    Private Sub setMilestoneScreenVariables()
        'when editing PCOs at this screen the state of the editPersonScreen must be set here so that the animal milestone screen can be repopulated
        Dim x As New cMilestoneScreenVariables 'needed for shared scope access
        cMilestoneScreenVariables.active = True
        If rbAdoption.Checked Then
            cMilestoneScreenVariables.milestone = "Adoption"
        ElseIf rbAdoptionReturn.Checked Then
            cMilestoneScreenVariables.milestone = "Adoption Return"
        ElseIf rbFoster.Checked Then
            cMilestoneScreenVariables.milestone = "Foster"
        ElseIf rbFosterReturn.Checked Then
            cMilestoneScreenVariables.milestone = "Foster Return"
        ElseIf rbLost.Checked Then
            cMilestoneScreenVariables.milestone = "Lost"
        ElseIf rbFound.Checked Then
            cMilestoneScreenVariables.milestone = "Found"
        ElseIf rbReleased.Checked Then
            cMilestoneScreenVariables.milestone = "Released"
        ElseIf rbDeath.Checked Then
            cMilestoneScreenVariables.milestone = "Death"
        ElseIf rbNote.Checked Then
            cMilestoneScreenVariables.milestone = "Note"
        ElseIf rbReturnedToOwner.Checked Then
            cMilestoneScreenVariables.milestone = "Returned to Owner"
        ElseIf rbTransfer.Checked Then
            cMilestoneScreenVariables.milestone = "Transfer"
        End If
        cMilestoneScreenVariables.amount = TxtboxAmount.Text.Trim
        cMilestoneScreenVariables.milestoneDate = dtpDate.Value
        cMilestoneScreenVariables.notes = TxtboxNotes.Text.Trim
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        'the reset occurs here in case of the user starts another milestone
        'milestone rules are not enforced here except for the quick recognition of adoption or intake/release for a single 
        'animal and the selection of return.  Any bad choice of milestone is intercepted on the way out

        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The selection is captured before the checks. With exactly one person, the screen state
        ' is saved and control moves to Frm1Person in edit mode. With two or more people selected,
        ' there is no message and no navigation.
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If g_peopleIDs.Count = 0 Then
            Select Case True
                ' These choices lock the grid, so an empty selection gets a different message from
                ' the plain prompt.
                Case rbAdoptionReturn.Checked = True, rbFosterReturn.Checked = True, rbReIntake.Checked = True, rbDeath.Checked = True
                    lblMessage.Text = "PCO buttons are disabled for this milestone"
                Case Else
                    lblMessage.Text = "Please select a PCO"
            End Select
        ElseIf g_peopleIDs.Count = 1 Then
            'IN THIS VERSION THERE IS NO WAY TO EDIT AND INSERT MULTIPLE PEOPLE AT THE SAME TIME
            'there is no way to deploy more than one selection to edit-insert person screen
            setMilestoneScreenVariables()
            peopleDB.SetPCOGlobals()
            g_peopleMode = "edit"
            g_requestingForm = Me.Name
            g_navChoice = "Frm1Person"
            forwardNav(g_navChoice)
        End If

    End Sub

    ''' <summary>
    ''' Opens Frm1History for the single selected person after saving the screen state. Unlike the
    ''' edit button, it reports when more than one person is selected.
    ''' </summary>
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_rowNumbers.Clear()
        PopulatePeopleIds()
        If g_peopleIDs.Count = 0 Then
            Select Case True
                Case rbAdoptionReturn.Checked = True, rbFosterReturn.Checked = True, rbReIntake.Checked = True, rbDeath.Checked = True
                    lblMessage.Text = "PCO buttons are disabled for this milestone"
                Case Else
                    lblMessage.Text = "Please select a PCO"
            End Select

        ElseIf g_peopleIDs.Count = 1 Then
            g_artifactEntity = "Person"
            peopleDB.SetPCOGlobals()
            setMilestoneScreenVariables()
            g_navChoice = "Frm1History"
            forwardNav(g_navChoice)
        ElseIf g_peopleIDs.Count > 1 Then
            lblMessage.Text = "You may select only one PCO"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm1Person in addNew mode with the PCO identification and photo cleared, after saving
    ''' the screen state. The return types, ReIntake and Death refuse, matching the choices whose
    ''' handlers lock the grid.
    ''' </summary>
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case True
            Case rbAdoptionReturn.Checked = True, rbFosterReturn.Checked = True, rbReIntake.Checked = True, rbDeath.Checked = True
                lblMessage.Text = "Add new PCO button is disabled for this milestone"
            Case Else
                setMilestoneScreenVariables()
                g_pcoIdentification = String.Empty
                g_pcoPhoto = Nothing
                g_peopleMode = "addNew"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1Person"
                forwardNav(g_navChoice)
        End Select
    End Sub
End Class
