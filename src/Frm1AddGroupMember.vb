' Adds a person to the group named by the shared globals (g_groupID, g_groupName) or updates their
' record, and keeps all state in module globals. Load binds every person from peopleDB.GetPeople
' to the grid and snapshots the editable fields, and typing a last name filters the grid. Save
' validates the chosen row and builds a cGroupMember. It then inserts or updates according to
' g_mode, refreshes the master record, stores the newest master ID in g_recordID and navigates
' back. Add New and Edit hand off to Frm1Person through forwardNav.
Imports ZALRINIX.One.globals
Imports ZALRINIX.One.navigation

Public Class Frm1AddGroupMember
    Dim dsPeople As New DataSet
    Dim m_requestingForm As String = String.Empty
    Dim m_originalPosition As String = String.Empty
    ''' <summary>
    ''' Placeholder only; SetInitialValues overwrites it with the picker's date during Load.
    ''' </summary>
    Dim m_dateActive As Date = "1900-01-01"
    Dim m_notes As String = String.Empty

    ''' <summary>
    ''' The order matters here because SetFormCommonCode sets lblObjectIdentification to
    ''' g_pcoIdentification, and the next assignment replaces that with the group name.
    ''' </summary>
    Private Sub Frm1AddGroupMember_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Add Group Member"
            SetFormCommonCode()

            lblObjectIdentification.Text = g_groupName

            GetThePeopleList()

            TxtboxLastName.Select()

            AcceptButton = BtnSave

            BtnSave.Focus()

            ' Runs last so the snapshot reflects the controls after loading, and
            ' CheckForFormChanges compares against these values.
            SetInitialValues()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AddGroupMember.Frm1AddGroupMember_Load " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        'Get the pco name (supporting scheme for navigation)
        lblObjectIdentification.Text = g_pcoIdentification
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)

        Dim Ico As New Icon(myIcon)
        Icon = Ico

        ' Drops the first four characters of the form name for the caption, for example
        ' "Frm1AddGroupMember" becomes "AddGroupMember".
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub GetThePeopleList()
        ' Empties the previous data before GetPeople replaces the reference with a fresh set.
        If (dsPeople IsNot Nothing) Then
            dsPeople.Clear()
        End If

        dsPeople = peopleDB.GetPeople("dtPeople")

        If dsPeople IsNot Nothing Then
            ' The grid is bound and formatted only when at least one person exists; otherwise it
            ' stays unbound.
            If (dsPeople.Tables("dtPeople").Rows.Count > 0) Then
                Fillgrid()
            End If

        End If

        TxtboxLastName.Focus()
    End Sub

    Private Sub Fillgrid()
        ' Bind the DataTable to the DataGridView  
        With DgvPeople
            .DataSource = dsPeople.Tables("dtPeople")
        End With

        ' ID stays in the grid, only hidden; ValidData, PopulatePeopleIds and BtnEdit read cell 0
        ' as the person ID and cell 1 as the name, so they depend on the table's column order.
        With DgvPeople.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With

        With DgvPeople.Columns("lastName")
            .Width = 120
            .HeaderText = "Last Name"
            .Visible = True
        End With

        With DgvPeople.Columns("firstName")
            .Width = 120
            .HeaderText = "First Name"
        End With
        With DgvPeople.Columns("street")
            .Width = 150
            .HeaderText = "Street"
        End With
        With DgvPeople.Columns("street2")
            .Width = 100
            .HeaderText = "Street2"
        End With
        With DgvPeople.Columns("city")
            .Width = 100
            .HeaderText = "City"
        End With
        With DgvPeople.Columns("state")
            .Width = 40
            .HeaderText = "State"
        End With
        With DgvPeople.Columns("zip")
            .Width = 70
            .HeaderText = "Zip"
        End With
        With DgvPeople.Columns("email")
            .Width = 100
            .HeaderText = "Email"
        End With
        With DgvPeople.Columns("mailList")
            .Width = 60
            .HeaderText = "Mail List"
        End With
        With DgvPeople.Columns("notes")
            .Width = 200
            .HeaderText = "Notes"
        End With

        ' No row starts selected, so Save fails with "You must select a PCO" until the user clicks
        ' a row.
        DgvPeople.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills g_peopleIDs with one ID as a side effect; BtnSave_Click reads g_peopleIDs(0) after
    ''' this returns True.
    ''' </summary>
    Private Function ValidData() As Boolean
        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select a PCO"
            Return False
        Else
            g_peopleIDs.Clear()

            ' Walks the rows in grid order and stops at the first selected one, so with several
            ' rows selected only the topmost is used.
            For I = 0 To DgvPeople.Rows.Count - 1
                If (DgvPeople.Rows(I).Selected) Then
                    g_peopleIDs.Add(DgvPeople.Item(0, I).Value)
                    Exit For
                End If
            Next

            'Check if this person is already a member of the group.  If so, do not allow a second member record
            Dim ds As DataSet
            ' Any master row for this person and group means an existing membership, so a second
            ' one is refused.
            ds = groupsDB.GetMasterRecord("dtGroupMemberMasterRecord", g_peopleIDs(0), g_groupID)

            If ds.Tables("dtGroupMemberMasterRecord").Rows.Count > 0 Then
                MessageBox.Show("This PCO is already a member of this group")
                Return False
            End If

            ' Only the date parts are compared; a day before the group's active date is rejected,
            ' while the same day passes.
            If dtpActionDate.Value.Date < g_groupDateActive Then
                lblMessage.Text = "Date active date cannot be prior to group active date"
                dtpActionDate.Focus()
                Return False
            End If

            Return True
        End If
    End Function

    Private Sub SetInitialValues()
        m_originalPosition = TxtboxPositionInGroup.Text.Trim
        m_dateActive = dtpActionDate.Value.Date
        m_notes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Compares trimmed current values with the SetInitialValues snapshot, so adding only leading
    ''' or trailing spaces counts as no change.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxPositionInGroup.Text.Trim <> m_originalPosition Then
            Return True
        End If

        If dtpActionDate.Value.Date <> m_dateActive Then
            Return True
        End If

        If TxtboxNotes.Text.Trim <> m_notes Then
            Return True
        End If

        Return False
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            If ValidData() = True Then

                Dim member As New cGroupMember

                With member
                    .groupID = g_groupID
                    .personID = g_peopleIDs(0)
                    .rectype = "Detail"
                    .actionDate = dtpActionDate.Value.Date
                    .positionInGroup = TxtboxPositionInGroup.Text.Trim
                    .active = True
                    .notes = TxtboxNotes.Text.Trim
                End With

                ' Any g_mode other than "addNew" or "edit" skips both calls and leaves g_message
                ' empty, yet the master refresh and navigation below still run.
                If g_mode = "addNew" Then
                    Dim success = groupsDB.InsertDetailRecord(member)
                    If success Then
                        g_message = "Group Member Added"
                    Else
                        g_message = "Error"
                    End If
                ElseIf g_mode = "edit" Then
                    ' g_recordID selects the record to update; getLastMasterRecordCreated
                    ' overwrites it right after this.
                    Dim success = groupsDB.UpdateMemberDetailRecord(member, g_recordID)
                    If success Then
                        g_message = "Group Member Modified"
                    Else
                        g_message = "Error"
                    End If

                End If
                ' Runs whether or not the insert or update succeeded.
                cGroupMember.updateTheMasterRecord()

                'Grab the last masterCreated
                Call getLastMasterRecordCreated()

                'Return to calling form (its only opener; a trip to Frm1Person leaves this form's name)
                g_requestingForm = "Frm1GroupMembers"
                ' backwardNav reads the g_requestingForm set just above, and g_message carries the
                ' result text set in this method.
                backwardNav()

                Me.Close()
            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AddGroupMember.BtnSave_Click " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' The prompt appears only when a field differs from its snapshot. On Yes, the form closes
        ' only if validation passes; otherwise it stays open with the message shown. Cancel does
        ' nothing.
        If CheckForFormChanges() Then
            Dim returnCode As DialogResult = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If returnCode = DialogResult.Yes Then
                BtnSave_Click(sender, e)
            ElseIf returnCode = DialogResult.No Then
                'Reset the global message variable
                g_message = String.Empty

                Me.Close()
            ElseIf returnCode = DialogResult.Cancel Then

            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Refilters on every keystroke against the lastName column of the loaded people table.
        gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Clears the shared identification and sets person mode before leaving, and this form's
        ' name is recorded as the requester for forwardNav.
        g_objectIdentification = String.Empty

        g_peopleMode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Person"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Unlike ValidData, this collects every selected row and keeps IDs and names in matching
    ''' positions of the two shared lists.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()

        If DgvPeople.RowCount > 0 Then
            For I = 0 To DgvPeople.RowCount - 1
                If (DgvPeople.Rows(I).Selected) Then
                    g_peopleIDs.Add(DgvPeople.Rows(I).Cells(0).Value)
                    g_peopleNames.Add(DgvPeople.Rows(I).Cells(1).Value)
                End If
            Next
        End If
    End Sub

    Private Sub getLastMasterRecordCreated()
        ' The result lands in the shared g_recordID, replacing whatever record ID was there.
        g_recordID = groupsDB.getLastMasterRecordCreated("dtGroupMasters")
    End Sub

    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' A double-click on a person opens them in Frm1Person exactly as the Edit button does.
        BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only ever sets g_formChanged to True; nothing in this form resets it.
    ''' </summary>
    Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxPositionInGroup.TextChanged, TxtboxNotes.TextChanged, dtpActionDate.CloseUp
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty

        g_requestingForm = Me.Name
        g_message = String.Empty

        PopulatePeopleIds()

        g_rowNumbers.Clear()

        ' No selection shows a message, and with more than one selected row neither branch runs,
        ' so nothing happens.
        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
        ElseIf g_peopleIDs.Count = 1 Then
            ' Called while g_peopleIDs holds exactly one ID, the one PopulatePeopleIds just
            ' collected.
            Call cPeople.getPersonalInfo()

            ' Leaves g_mode at "addNew", so a later Save on this form inserts rather than updates.
            g_mode = "addNew"
            g_peopleMode = "edit"
            g_navChoice = "Frm1Person"
            forwardNav(g_navChoice)
        End If
    End Sub

End Class
