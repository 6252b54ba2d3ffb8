' Lists group members in a grid that narrows as the user types into five filter boxes, and sends
' the selected member on to the edit or history screens. On load the form reads shared globals,
' fetches the member table into dsGroupMembers and binds it to DgvPeople through generated
' columns. Both the text boxes and the timer rebuild the same RowFilter on that table's default
' view. PreNav copies the IDs of the first selected grid row into shared globals, which the
' navigation call then reads to open the next screen.
Imports System.Data.SQLite
Public Class Frm1GroupMembersSearch
    Dim m_LastNameIndex As Integer = 0
    Dim m_FirstNameIndex As Integer = 0
    Dim m_EmailIndex As Integer = 0
    Dim m_IdIndex As Integer = 0
    Dim m_MailListIndex As Integer = 0
    ''' <summary>
    ''' Holds the table "dtGroupMemberSearchRecords" that feeds the grid; the row filter is applied
    ''' to its DefaultView, so filtering never reloads data.
    ''' </summary>
    Dim dsGroupMembers As New DataSet
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1GroupMembersSearch_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            lblTitle.Text = "Search Group Members"

            ' Runs before the data load so the title, message and layout are set even if the fetch
            ' fails and the Catch below is reached.
            SetFormCommonCode()

            GetThePeopleList()

            ' The saved search state is cleared first, so the restore happens once per saved
            ' state; SelectRows runs before the boxes are refilled, and each refill then triggers
            ' TextBoxes_TextChanged to filter the grid again.
            If cGroupMemberSearchScreenVariables.active Then
                'Return to last values?
                cGroupMemberSearchScreenVariables.active = False
                SelectRows()
                TxtboxLastName.Text = cGroupMemberSearchScreenVariables.lastNameText
                TxtboxFirstName.Text = cGroupMemberSearchScreenVariables.firstNameText
                TxtboxGroupName.Text = cGroupMemberSearchScreenVariables.groupText
                TxtboxPositionInGroup.Text = cGroupMemberSearchScreenVariables.positionText
                TxtboxNotes.Text = cGroupMemberSearchScreenVariables.notesText
            End If

            TxtboxLastName.Select()
            ' Focus ends on BtnClose and AcceptButton is set to it, so pressing Enter on this form
            ' closes it.
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1GroupMembersSearch.Frm1GroupMembersSearch_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim myIcon As New Icon(My.Resources.myIcon)
        Icon = myIcon

        ' Drops the first four characters of the form name for the caption, so
        ' "Frm1GroupMembersSearch" becomes "GroupMembersSearch".
        Dim selectform As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + selectform

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub GetThePeopleList()

        ' Clears the old data before the fetch replaces the reference; the grid is built only when
        ' the table has at least one row, so an empty result leaves the grid without columns.
        If dsGroupMembers Is Nothing = False Then dsGroupMembers.Clear()
        dsGroupMembers = groupsDB.GetGroupMemberSearchRecords("dtGroupMemberSearchRecords")

        If dsGroupMembers Is Nothing = False Then
            If dsGroupMembers.Tables("dtGroupMemberSearchRecords").Rows.Count > 0 Then
                Fillgrid()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With one row that row is selected; otherwise the row whose hidden ID column equals
    ''' g_recordID is selected and scrolled to the top, and with g_recordID of zero or less nothing
    ''' is selected.
    ''' </summary>
    Private Sub SelectRows()
        DgvPeople.ClearSelection()
        If DgvPeople.Rows.Count = 1 Then
            DgvPeople.Rows(0).Selected = True
        ElseIf g_recordID > 0 Then
            For i = 0 To DgvPeople.RowCount - 1
                'If search then START
                If g_recordID = DgvPeople.Rows(i).Cells(0).Value Then
                    DgvPeople.Rows(i).Selected = True
                    Exit For
                End If
            Next
            For j = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(j).Selected Then
                    DgvPeople.FirstDisplayedScrollingRowIndex = j
                    Exit For
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Builds the ten columns in code, binds them by DataPropertyName to the table fields, then
    ''' restores the previous selection.
    ''' </summary>
    Private Sub Fillgrid()

        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        ' Turned off so only the ten columns below appear, in this order, which the cell indexes
        ' used elsewhere (0 ID, 1 personID, 3 last name) depend on.
        DgvPeople.AutoGenerateColumns = False
        ' Create the array of Dgv names
        Dim DgvNames() As String = {"ID", "personID", "groupID", "Last Name", "First Name", "Group", "Position", "Notes", "Email", "Mail List"}

        ' Create the array of Dgv Data Names
        Dim DgvDataNames() As String = {"ID", "personID", "groupID", "lastName", "firstName", "groupName", "positionInGroup", "notes", "email", "mailList"}


        For i As Integer = 0 To 9

            Dim newCol As New DataGridViewColumn
            Dim newCell As DataGridViewCell = New DataGridViewTextBoxCell
            Dim newcellCheckbox As DataGridViewCheckBoxCell = New DataGridViewCheckBoxCell

            ' Index 9 is "mailList", shown as a checkbox cell; the other nine use text cells.
            If i = 9 Then   'mail list column is type checkbox
                With newCol
                    .CellTemplate = newcellCheckbox
                    .DataPropertyName = DgvDataNames(i)
                    .HeaderText = DgvNames(i)
                End With
                With DgvPeople
                    .Columns.Add(newCol)
                End With
            Else
                With newCol
                    .CellTemplate = newCell
                    .DataPropertyName = DgvDataNames(i)
                    .HeaderText = DgvNames(i)
                End With
                With DgvPeople
                    .Columns.Add(newCol)
                End With
            End If
        Next

        ' ID, personID and groupID stay in the grid for lookups but are hidden from view.
        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(2).Visible = False
        DgvPeople.Columns(3).Width = 100
        DgvPeople.Columns(4).Width = 100
        DgvPeople.Columns(5).Width = 100
        DgvPeople.Columns(6).Width = 75
        DgvPeople.Columns(7).Width = 150
        DgvPeople.Columns(8).Width = 150
        DgvPeople.Columns(9).Width = 60

        With DgvPeople
            .DataSource = dsGroupMembers.Tables("dtGroupMemberSearchRecords")
        End With

        SelectRows()

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Every change in any of the five boxes rebuilds the filter from all five, so the conditions
    ''' combine with AND.
    ''' </summary>
    Private Sub TextBoxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtboxLastName.TextChanged, TxtboxFirstName.TextChanged, TxtboxGroupName.TextChanged, TxtboxPositionInGroup.TextChanged, TxtboxNotes.TextChanged
        ' Four fields match from the start and notes matches anywhere: typing "Sm" in last name
        ' keeps "Smith" but not "Osmond", while "call" in notes keeps any note containing "call".
        Dim rowFilter As String = String.Format("lastName LIKE '{0}*' AND firstName LIKE '{1}*' AND groupName LIKE '{2}*' AND positionInGroup LIKE '{3}*' AND notes LIKE '%{4}%'", EscapeLikeValue(TxtboxLastName.Text), EscapeLikeValue(TxtboxFirstName.Text), EscapeLikeValue(TxtboxGroupName.Text), EscapeLikeValue(TxtboxPositionInGroup.Text), EscapeLikeValue(TxtboxNotes.Text))
        dsGroupMembers.Tables("dtGroupMemberSearchRecords").DefaultView.RowFilter = rowFilter
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag means the next load starts with empty boxes instead of restoring this
        ' search.
        cGroupMemberSearchScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Opens the user guide page with the shell's default handler; any failure shows a
            ' fixed message in place of the page.
            Dim webAddress As String = "https://www.userguide.example/User-Guide-V2/searching_group_members.htm"
            Process.Start(webAddress)
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")

        End Try

    End Sub
    ''' <summary>
    ''' Applies the same filter expression as TextBoxes_TextChanged, built from the current box
    ''' contents.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim rowFilter As String = String.Format("lastName LIKE '{0}*' AND firstName LIKE '{1}*' AND groupName LIKE '{2}*' AND positionInGroup LIKE '{3}*' AND notes LIKE '%{4}%'", EscapeLikeValue(TxtboxLastName.Text), EscapeLikeValue(TxtboxFirstName.Text), EscapeLikeValue(TxtboxGroupName.Text), EscapeLikeValue(TxtboxPositionInGroup.Text), EscapeLikeValue(TxtboxNotes.Text))
        dsGroupMembers.Tables("dtGroupMemberSearchRecords").DefaultView.RowFilter = rowFilter

    End Sub
    ''' <summary>
    ''' Resets the shared IDs and lists, then copies the hidden ID and personID and the last name of
    ''' the first selected row into them; Exit For keeps only one row even when several are
    ''' selected.
    ''' </summary>
    Private Sub PreNav()
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_recordID = 0

        g_recordIDs.Clear()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()

        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add(DgvPeople.Rows(i).Cells(1).Value)
                    g_personID = DgvPeople.Rows(i).Cells(1).Value
                    g_recordIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                    g_recordID = DgvPeople.Rows(i).Cells(0).Value
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(3).Value)
                    Exit For
                End If

            Next

        End If

    End Sub
    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        ' A selection is required; GetClipboardContent copies only the selected cells, and a
        ' clipboard locked by another program raises ExternalException, reported in the label.
        If DgvPeople.SelectedCells.Count > 0 Then

            Try
                ' Add the selection to the clipboard.
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(DgvPeople.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If

    End Sub

    ''' <summary>
    ''' A double-click on the grid follows the same path as the Edit button, including its selection
    ''' checks.
    ''' </summary>
    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Only exactly one selected row goes on; zero or several rows show a message and stay on
        ' this form.
        Dim selectedRows As Integer = DgvPeople.SelectedRows.Count
        If selectedRows = 0 Then
            lblMessage.Text = "Please select a group member"
            Exit Sub
        ElseIf selectedRows = 1 Then
            PreNav()

            g_requestingForm = Me.Name
            g_peopleMode = "edit"

            ' The detail record is looked up by the g_recordID that PreNav just took from the
            ' grid, and the group name and ID are read from its first row.
            Dim dsMemberDetail As DataSet = groupsDB.GetMemberDetailRecord("dtMember", g_recordID)
            g_groupName = dsMemberDetail.Tables("dtMember").Rows(0)("groupName")
            g_groupID = dsMemberDetail.Tables("dtMember").Rows(0)("groupID")

            g_peopleIDs.Add(dsMemberDetail.Tables("dtMember").Rows(0)("personID"))

            g_peopleMode = "edit"

            peopleDB.SetPCOGlobals()
            g_navChoice = "Frm1GroupMember"
            ' Navigation to the member screen happens after all globals are set, since that screen
            ' reads them.
            navigation.forwardNav(g_navChoice)

        ElseIf selectedRows > 1 Then
            lblMessage.Text = "You may select only one member"
            Exit Sub
        End If

    End Sub
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click

        ' PreNav runs before the row count is checked, so the shared IDs are reset even when the
        ' selection is then rejected.
        PreNav()
        Dim selectedRows As Integer = DgvPeople.SelectedRows.Count
        If selectedRows = 0 Then
            lblMessage.Text = "Please select a group member"
            Exit Sub
        ElseIf selectedRows = 1 Then
            peopleDB.SetPCOGlobals()
            g_navChoice = "Frm1History"
            navigation.forwardNav(g_navChoice)
        ElseIf selectedRows > 1 Then
            lblMessage.Text = "You may select only one member"
            Exit Sub
        End If
    End Sub

End Class
