''' <summary>
''' Lists the members of one group in a read-only grid, lets the user switch between current and
''' former members, filters the list by last name, and passes a selected member on to other forms.
''' On load, labels are set from globals and GetTheMemberList fetches rows through
''' groupsDB.GetGroupMembers into dsGroupMembers. Fillgrid then binds and shapes the columns, and
''' the load handler reselects the row whose ID equals g_recordID. The member buttons call
''' PopulatePeopleIds to copy the selected row into g_peopleIDs, g_peopleNames and g_recordID. They
''' then set g_navChoice, and usually g_requestingForm, before calling forwardNav or backwardNav.
''' State passes between forms almost entirely through these g_ globals, so they must be assigned
''' before the navigation call.
''' </summary>
Public Class Frm1GroupMembers
    ''' <summary>
    ''' Holds the latest member query result; the grid is bound to its dtGroupMembers table and the
    ''' last-name filter reads it.
    ''' </summary>
    Private dsGroupMembers As New DataSet
    ''' <summary>
    ''' Copied from g_requestingForm when the form loads, so it keeps the caller's name even after
    ''' later handlers overwrite that global with this form's name.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1GroupMembers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Group Members"
            SetFormCommonCode()

            ' This flag only sets the labels and whether the list can be switched. Which list is
            ' fetched depends on g_groupStatusControl, which GetTheMemberList reads.
            If g_groupMemberStatusControl Then
                lblStatus.Text = "Current Members"
                BtnStatusChange.Text = "Show Former Members"
            Else
                lblStatus.Text = "Members"
                BtnStatusChange.Visible = False
            End If

            GetTheMemberList()

            'highlight the last PCO returned to the grid
            'need the loop to to find the row with the data group ID
            For i = 0 To DgvPeople.Rows.Count - 1

                ' Column 0 is read by position, so this match depends on the ID column coming
                ' first in the returned table. Only the first matching row is selected.
                If DgvPeople(0, i).Value = g_recordID Then
                    DgvPeople.Rows(i).Selected = True
                    Exit For

                End If

            Next
            AcceptButton = BtnClose
            BtnClose.Focus()
            TxtboxLastName.Select()

        Catch ex As Exception
            ' Any failure while loading is logged with its stack trace, and the user sees a
            ' generic message. The form still opens with whatever had been set up before the
            ' error.
            WriteErrorLog("Error occurred:  Frm1GroupMembers.Frm1GroupMembers_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")

        End Try 'Exception handling

    End Sub

    Private Sub SetFormCommonCode()

        ' Records this form's width in a global for shared layout code.
        g_formWidth = Me.Width

        'set the display fields
        lblObjectIdentification.Text = g_objectIdentification
        ' Copied here because handlers on this form overwrite g_requestingForm with Me.Name before
        ' navigating.
        m_requestingForm = g_requestingForm
        ' A message left by the previous form, such as "Group Member Deleted", appears here when
        ' the form opens.
        lblMessage.Text = g_message

        'Add program icon and set up form title bar
        Dim zalrinixIcon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = zalrinixIcon
        ' Drops the first four characters of the form name, so "Frm1GroupMembers" becomes
        ' "GroupMembers" in the title bar. A name shorter than four characters would throw.
        Dim previousName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & previousName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub GetTheMemberList()

        If dsGroupMembers IsNot Nothing Then
            ' The grid is still bound to the old dataset's table, so clearing it here empties the
            ' grid. If the new query returns no rows, Fillgrid is skipped and no stale members
            ' stay on screen.
            dsGroupMembers.Clear()
        End If

        'fill the dataset and then the grid 
        dsGroupMembers = groupsDB.GetGroupMembers("dtGroupMembers", CInt(g_groupID), (g_groupStatusControl))

        ' Fillgrid runs only when rows exist, because it indexes named columns that come from the
        ' bound table.
        If dsGroupMembers IsNot Nothing AndAlso
            dsGroupMembers.Tables("dtGroupMembers").Rows.Count > 0 Then
            Fillgrid()

        End If
        TxtboxLastName.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid columns on every fetch. The raw mailList and notes columns are hidden and
    ''' shown again through added columns bound to the same fields.
    ''' </summary>
    Private Sub Fillgrid()
        'this is a read only form
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        'fill the grid (the columns of an earlier listing are dropped first)
        DgvPeople.Columns.Clear()
        With DgvPeople
            .DataSource = dsGroupMembers.Tables("dtGroupMembers")
        End With

        ' ID and personID stay in the grid but are hidden, because PopulatePeopleIds and the load
        ' handler read them by cell position.
        With DgvPeople.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With DgvPeople.Columns("personID")
            .Width = 120
            .Visible = False
        End With
        With DgvPeople.Columns("lastName")
            .Width = 120
            .HeaderText = "Last Name"
        End With

        With DgvPeople.Columns("firstName")
            .Width = 120
            .HeaderText = "First Name"
        End With

        With DgvPeople.Columns("positionInGroup")
            .Width = 130
            .HeaderText = "Position"
        End With

        With DgvPeople.Columns("phone")
            .Width = 100
            .HeaderText = "Phone"
        End With

        With DgvPeople.Columns("email")
            .Width = 100
            .HeaderText = "Email"
        End With

        'add check box to 
        If DgvPeople.Columns("chk") IsNot Nothing Then
            ' Removing any existing "chk" column stops a second check-box column from being added
            ' when the grid is refilled.
            If DgvPeople.Columns("chk").Name = "chk" Then
                DgvPeople.Columns.Remove("chk")

            End If

        End If

        Dim chk As New DataGridViewCheckBoxColumn()
        ' The check box is bound by DataPropertyName, so it shows each row's mailList value. The
        ' original mailList column is then hidden below.
        chk.DataPropertyName = "mailList"
        DgvPeople.Columns.Add(chk)
        chk.HeaderText = "Mail List"
        chk.Name = "chk"
        chk.Width = 80

        With DgvPeople.Columns("mailList")
            .Visible = False
            .Width = .MinimumWidth
            .HeaderText = "Mail List"
        End With

        'add notes
        If DgvPeople.Columns("notesColumn") IsNot Nothing Then
            If DgvPeople.Columns("notesColumn").Name = "notesColumn" Then
                DgvPeople.Columns.Remove("notesColumn")

            End If

        End If

        Dim addGridColumnForNotes As New DataGridViewTextBoxColumn()
        addGridColumnForNotes.DataPropertyName = "notes"
        DgvPeople.Columns.Add(addGridColumnForNotes)
        addGridColumnForNotes.HeaderText = "Notes"
        addGridColumnForNotes.Name = "notesColumn"
        addGridColumnForNotes.Width = 170

        With DgvPeople.Columns("notes")
            .Visible = False
            .Width = .MinimumWidth
            .HeaderText = "Notes"
        End With

        'this code is to set the first row of the grid as selected
        If DgvPeople.Rows.Count = 1 Then
            DgvPeople.Rows(0).Selected = True

        Else
            'the selection has to be cleared because the dialog results
            'automatically selects the first row of the grid
            DgvPeople.ClearSelection()

        End If

    End Sub

    Private Sub BtnStatusChange_Click(sender As Object, e As EventArgs) Handles BtnStatusChange.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Switches the global list selector, updates the labels and refetches. The button text set
        ' here is what BtnDeactiveGroupMember checks later.
        If g_groupStatusControl = True Then
            g_groupStatusControl = False
            lblStatus.Text = "Former Group Members"
            BtnStatusChange.Text = "Show Current Members"

        Else
            g_groupStatusControl = True
            lblStatus.Text = "Current Group Members"
            BtnStatusChange.Text = "Show Former Members"

        End If

        GetTheMemberList()
        'one cannot set the row to selected, the solution was to clear the selection
        DgvPeople.ClearSelection()

    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged

        ' Runs on every keystroke. Because it is passed the current dsGroupMembers, the filter
        ' applies to whichever list was fetched last.
        gridFilter(TxtboxLastName, "lastName", dsGroupMembers, "dtGroupMembers", DgvPeople)

    End Sub

    ''' <summary>
    ''' Opens the person form in view mode, but only when PopulatePeopleIds found exactly one
    ''' selected row.
    ''' </summary>
    Private Sub BtnPCODetails_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulatePeopleIds()

        g_rowNumbers.Clear()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"

        ElseIf g_peopleIDs.Count = 1 Then
            peopleDB.SetPCOGlobals()

            g_peopleMode = "view"
            g_requestingForm = Me.Name

            g_navChoice = "Frm1Person"
            forwardNav(g_navChoice)

        Else
            lblMessage.Text = "You may only select one person"

        End If

    End Sub

    Private Sub BtnDeactiveGroupMember_Click(sender As Object, e As EventArgs) Handles BtnDeactiveGroupMember.Click

        'get the object identification, the group name
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The group name becomes the object label that the next form displays.
        g_objectIdentification = g_groupName

        'first get primary key
        PopulatePeopleIds()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a member"

        Else
            'test whether person is already inactive
            If BtnStatusChange.Text = "Show Former Members" Then
                peopleDB.SetPCOGlobals()

                'variables for form to form navigation
                g_requestingForm = Me.Name

                g_navChoice = "Frm1DeactivateGroupMember"
                forwardNav(g_navChoice)

            Else
                lblMessage.Text = "Member is already inactive"

            End If

        End If

    End Sub

    Private Sub BtnGroupMembershipHistory_Click(sender As Object, e As EventArgs) Handles BtnGroupMembershipHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        PopulatePeopleIds()

        g_rowNumbers.Clear()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"

        ElseIf g_peopleIDs.Count = 1 Then
            peopleDB.SetPCOGlobals()

            g_mode = "view"
            g_requestingForm = Me.Name

            g_navChoice = "Frm1GroupMembershipHistory"
            forwardNav(g_navChoice)

        Else
            lblMessage.Text = "You may only select one person"

        End If

    End Sub

    ''' <summary>
    ''' Clears the selection globals and then stops at the first selected row, the lowest index. At
    ''' most one ID, one name and one g_recordID are stored. Cells 0, 1 and 2 are read by position.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()

        If DgvPeople.RowCount > 0 Then
            For s As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(s).Selected Then
                    g_peopleIDs.Add(DgvPeople.Rows(s).Cells(1).Value)
                    g_peopleNames.Add(DgvPeople.Rows(s).Cells(2).Value)
                    g_recordID = DgvPeople.Rows(s).Cells(0).Value
                    Exit For

                End If

            Next
        End If

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes BtnClose so the shared key handler can act on this form's close button.
        Call frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnExplainer_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty

            ' If the guide cannot be opened, the exception is caught and a short notice is shown.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/groups.htm")

        Catch ex As Exception
            MessageBox.Show("Document not complete yet")

        End Try    'Exception handling

    End Sub

    ''' <summary>
    ''' The parameter has the same name as the global and hides it here.
    ''' </summary>
    Private Sub AllowSingleSelection(g_navChoice)
        ' Routes on the number of selection IDs collected. Only a count of exactly one navigates,
        ' and it sets g_mode to "addNew" first.
        Select Case g_peopleIDs.Count
            Case 0
                lblMessage.Text = "Please select a PCO"

            Case 1
                g_mode = "addNew"
                forwardNav(g_navChoice)

            Case Is > 1
                lblMessage.Text = "Please select only one PCO"
            Case Else

        End Select

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        'first reset the messages to blank, this applies to all edit buttons
        g_message = String.Empty
        lblMessage.Text = String.Empty
        PopulatePeopleIds()
        g_rowNumbers.Clear()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"

        ElseIf g_peopleIDs.Count = 1 Then
            ' The person globals are set before the detail lookup. Rows(0) assumes the lookup
            ' returns at least one detail row for this group and person, and an empty result would
            ' raise an exception here.
            peopleDB.SetPCOGlobals()
            ' Frm1GroupMember reads a Detail row: the member's latest entry.
            g_recordID = groupsDB.GetGroupMemberDetailRecords("dtGroupMemberDetailRecords", g_groupID, g_peopleIDs(0)).Tables("dtGroupMemberDetailRecords").Rows(0)("ID")

            g_peopleMode = "edit"
            g_requestingForm = Me.Name

            g_navChoice = "Frm1GroupMember"
            forwardNav(g_navChoice)

        Else
            lblMessage.Text = "You may only select one person"

        End If

    End Sub

    Private Sub BtnHistory_Click_1(sender As Object, e As EventArgs) Handles BtnHistory.Click
        PopulatePeopleIds()
        ' The person globals are set only for a single selection. AllowSingleSelection then
        ' decides whether to navigate.
        If g_peopleIDs.Count = 1 Then peopleDB.SetPCOGlobals()
        g_navChoice = "Frm1History"
        AllowSingleSelection(g_navChoice)

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        ' The branch is chosen by the grid's own SelectedRows count. PopulatePeopleIds runs only
        ' after the user confirms with OK.
        Select Case DgvPeople.SelectedRows.Count

            Case 0
                lblMessage.Text = "You must select a member to delete"

            Case 1
                'confirm deletion
                Select Case MessageBox.Show("Confirm deletion of group member", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    Case DialogResult.OK
                        PopulatePeopleIds()

                        ' deleteMember is called with no arguments, after PopulatePeopleIds has
                        ' refreshed g_peopleIDs and g_recordID for the selected row.
                        groupsDB.deleteMember()
                        ' Set before backwardNav so the form that is returned to can show the
                        ' confirmation, as SetFormCommonCode does with g_message here.
                        g_message = "Group Member Deleted"
                        g_requestingForm = Me.Name
                        backwardNav()

                    Case DialogResult.Cancel

                End Select

            Case Else
                lblMessage.Text = "You may only select one member"

        End Select

    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulatePeopleIds()

        ' Adding is blocked when g_groupMemberStatusControl is False, the same flag that hides the
        ' switch-list button on load.
        If g_groupMemberStatusControl = False Then
            lblMessage.Text = "You cannot add members to an inactive group"
        Else
            g_objectIdentification = g_groupName

            'variables for form to form navigation
            g_requestingForm = Me.Name
            g_mode = "addNew"
            g_navChoice = "Frm1AddGroupMember"
            forwardNav(g_navChoice)
        End If

    End Sub

End Class
