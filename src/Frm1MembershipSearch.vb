''' <summary>
''' Loads all membership records into the grid once, then narrows the rows shown as the user types,
''' by setting a row filter on the table's default view, so searching runs no further queries. Edit
''' (or a double-click) and History take the first selected row and put its person ID and record ID
''' into shared globals. They also save the six search texts into cMembershipSearchScreenVariables
''' and navigate forward. On the next load, if that saved state is active, the texts are put back,
''' which raises TextChanged and reapplies the filter. Close clears the saved state.
''' </summary>
Public Class Frm1MembershipSearch

    ''' <summary>
    ''' Holds the table "dtMembershipSearchRecords"; its DefaultView filter decides what the grid
    ''' shows, and TextBoxes_TextChanged does nothing while this is Nothing.
    ''' </summary>
    Private dsMembershipSearchRecords As New DataSet
    ''' <summary>
    ''' Copied from g_requestingForm at load, before Edit or History overwrite that global with this
    ''' form's name.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1MembershipSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.lblTitle.Text = "Search Memberships"
            SetFormCommonCode()
            ' The grid is loaded before the saved texts are restored, so the TextChanged events
            ' those assignments raise filter a table that already exists.
            Call getRecordsForMembershipSearch()

            ' Check if we are returning from Frm1MembershipDetail (Edit) and if so,
            '   reset the search results into the appropriate controls
            If cMembershipSearchScreenVariables.active Then
                ' The flag is cleared first so the saved values are used once; a later load that
                ' did not come through Edit or History starts with empty boxes.
                cMembershipSearchScreenVariables.active = False
                TxtboxLastName.Text = cMembershipSearchScreenVariables.lastName
                TxtboxFirstName.Text = cMembershipSearchScreenVariables.firstName
                TxtboxZip.Text = cMembershipSearchScreenVariables.zip
                TxtboxType.Text = cMembershipSearchScreenVariables.type
                TxtboxEmail.Text = cMembershipSearchScreenVariables.email
                TxtboxNotes.Text = cMembershipSearchScreenVariables.notes
            End If

            'Set the focus and insertion bar on first control.
            TxtboxLastName.Select()

            'Set focus on close button in case user hits return, don't want to leave open connection to database.
            BtnClose.Focus()
            ' With Close as AcceptButton, pressing Enter in any search box closes the form rather
            ' than opening a record.
            AcceptButton = BtnClose


        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1MembershipSearch.Frm1MembershipSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm

        Me.lblMessage.Text = g_message

        'Set Icon
        Dim icnMain As New Icon(myIcon)
        Me.Icon = icnMain

        'Set title
        Dim formTitle As String = Me.Name.Remove(0, 4)
        ' formTitle drops the first four characters of the form name, so "Frm1MembershipSearch" is
        ' shown as "MembershipSearch".
        Me.Text = myAppName & " - " & myAppVersion & " - " & formTitle
        CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        setControlsOne(Me)
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key presses are passed to frmKeyDown with the Close button; the other button slots are
        ' passed as Nothing.
        Call frmKeyDown(e, Me, Me.BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Sub getRecordsForMembershipSearch()
        ' The table name passed here must match the name Fillgrid and TextBoxes_TextChanged use to
        ' look the table up.
        dsMembershipSearchRecords = GetMembershipRecordsForSearch("dtMembershipSearchRecords")
        If dsMembershipSearchRecords IsNot Nothing Then
            ' The grid is bound only when there is at least one row; an empty result leaves it
            ' unbound and its columns unconfigured.
            If dsMembershipSearchRecords.Tables("dtMembershipSearchRecords").Rows.Count > 0 Then
                Fillgrid(dsMembershipSearchRecords)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The parameter has no type, so it is Object and Tables is reached by late binding; it carries
    ''' the same DataSet as the field.
    ''' </summary>
    Private Sub Fillgrid(dsMembershipSearchRecords)
        Me.dgvMembers.ColumnHeadersDefaultCellStyle.Font =
        New Font(DataGridView.DefaultFont, FontStyle.Bold)

        With Me.dgvMembers
            .DataSource = dsMembershipSearchRecords.Tables("dtMembershipSearchRecords")
        End With
        ' Columns are found by name and must exist in the table; ID and personID are hidden, but
        ' Edit, History and SelectRows read cells 0 and 1 by position, so they must stay first and
        ' second.
        With Me.dgvMembers.Columns("ID")
            .Width = .MinimumWidth
            .Visible = 0
        End With
        With Me.dgvMembers.Columns("personID")
            .Width = .MinimumWidth
            .Visible = 0
        End With
        With Me.dgvMembers.Columns("lastName")
            .HeaderText = "Last Name"
            .Width = 125
        End With
        With Me.dgvMembers.Columns("firstName")
            .Width = 100
            .HeaderText = "First Name"
        End With
        With Me.dgvMembers.Columns("zip")
            .Width = 75
            .HeaderText = "Zip"
        End With
        With Me.dgvMembers.Columns("membershipType")
            .Width = 85
            .HeaderText = "Type"
        End With
        With Me.dgvMembers.Columns("email")
            .Width = 125
            .HeaderText = "Email"
        End With
        With Me.dgvMembers.Columns("notes")
            .Width = 300
            .HeaderText = "Notes"
        End With
        Call SelectRows()
    End Sub
    ''' <summary>
    ''' With exactly one row, that row is selected. Otherwise, if g_recordID is positive, the row
    ''' whose first cell equals it is selected and scrolled to the top. If nothing matches, no row
    ''' is selected.
    ''' </summary>
    Private Sub SelectRows()

        Dim currentRow As Integer
        Dim i As Integer

        ' Clear all rows selected
        Me.dgvMembers.ClearSelection()

        ' If datagrid has one row, select it
        If Me.dgvMembers.Rows.Count = 1 Then
            Me.dgvMembers.Rows(0).Selected = True
        Else
            If g_recordID > 0 Then
                ' If datasource (datatable) just set recordID (i.e. from editing), select it and scroll grid to it
                For currentRow = 0 To Me.dgvMembers.RowCount - 1

                    If g_recordID = Me.dgvMembers.Rows(currentRow).Cells(0).Value Then
                        Me.dgvMembers.Rows(currentRow).Selected = True
                        Exit For
                    End If
                Next

                ' The selected row is found again to scroll to it; when the first loop found a
                ' match, this index equals currentRow.
                For i = 0 To Me.dgvMembers.RowCount - 1

                    If Me.dgvMembers.Rows(i).Selected Then
                        Me.dgvMembers.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next

            End If
        End If
    End Sub

    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles _
        TxtboxLastName.TextChanged, _
        TxtboxFirstName.TextChanged, _
        TxtboxZip.TextChanged, _
        TxtboxType.TextChanged, _
        TxtboxEmail.TextChanged, _
        TxtboxNotes.TextChanged

        Dim rowFilter As String

        If dsMembershipSearchRecords Is Nothing Then Exit Sub

        ' Typing "Sm" in Last Name and "golf" in Notes gives "lastName Like 'Sm*' AND ... notes
        ' LIKE '%golf%'". Notes match anywhere in the text, while the other fields match only at
        ' the start. Each text passes through EscapeLikeValue before it goes between the quotes.
        rowFilter = String.Format("" _
                              & "lastName Like '{0}*' AND " _
                              & "firstName LIKE '{1}*' AND " _
                              & "zip LIKE '{2}*' AND " _
                              & "membershipType LIKE '{3}*' AND " _
                              & "email LIKE '{4}*' AND " _
                              & "notes LIKE '%{5}%'",
                              EscapeLikeValue(Me.TxtboxLastName.Text),
                              EscapeLikeValue(Me.TxtboxFirstName.Text),
                              EscapeLikeValue(Me.TxtboxZip.Text),
                              EscapeLikeValue(Me.TxtboxType.Text),
                              EscapeLikeValue(Me.TxtboxEmail.Text),
                              EscapeLikeValue(Me.TxtboxNotes.Text)
                              )
        ' The grid is bound to this table, so changing its DefaultView filter changes the rows
        ' shown at once.
        dsMembershipSearchRecords.Tables("dtMembershipSearchRecords").DefaultView.RowFilter = rowFilter

    End Sub
    ''' <summary>
    ''' The values are trimmed, so restored boxes lose leading and trailing spaces and may filter
    ''' slightly differently from when the user left.
    ''' </summary>
    Private Sub setMemberShipSearchScreenVariables()
        'Save the search values so that, if they return to this form, it will appear the same as when they left
        cMembershipSearchScreenVariables.active = True

        cMembershipSearchScreenVariables.lastName = Me.TxtboxLastName.Text.Trim
        cMembershipSearchScreenVariables.firstName = TxtboxFirstName.Text.Trim
        cMembershipSearchScreenVariables.zip = TxtboxZip.Text.Trim
        cMembershipSearchScreenVariables.type = Me.TxtboxType.Text.Trim
        cMembershipSearchScreenVariables.email = Me.TxtboxEmail.Text.Trim
        cMembershipSearchScreenVariables.notes = Me.TxtboxNotes.Text.Trim
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag makes the next opening of this form start with empty search boxes.
        cMembershipSearchScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            ' The message is cleared both on screen and in g_message, so stale text does not come
            ' back on the next form.
            Me.lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Any failure to start the help page is caught and reported in a message box.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/searching_memberships.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        If Me.dgvMembers.SelectedCells.Count > 0 Then
            Try
                If Me.dgvMembers.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' Add the selection to the clipboard.
                    Clipboard.SetDataObject(Me.dgvMembers.GetClipboardContent())
                    Me.lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                Me.lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            Me.lblMessage.Text = "You must select some content"
        End If
    End Sub
    Private Sub dgvMembers_DoubleClick(sender As Object, e As EventArgs) Handles dgvMembers.DoubleClick
        ' A double-click goes through exactly the same checks and navigation as the Edit button.
        Call BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' Only Edit sets g_mode; History leaves it unchanged.
        g_mode = "edit"
        g_requestingForm = Me.Name

        Me.lblMessage.Text = String.Empty
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty

        ' SelectedRows counts only whole selected rows, so a selection of single cells gives the
        ' "Please select" message.
        If Me.dgvMembers.SelectedRows.Count > 0 Then

            ' Only the first selected row in grid order is used; its person ID (cell 1) is stored
            ' as a string, and its record ID (cell 0) goes into g_recordID for SelectRows to
            ' reselect on return.
            For index As Integer = 0 To Me.dgvMembers.RowCount - 1

                If Me.dgvMembers.Rows(index).Selected Then
                    g_peopleIDs.Add(CStr(Me.dgvMembers.Item(1, index).Value))
                    g_recordID = CLng(dgvMembers.Item(0, index).Value)
                    Exit For
                End If
            Next

            ' Runs only after the selected IDs are stored in the globals.
            SetPCOGlobals()
            Call setMemberShipSearchScreenVariables()
            g_navChoice = "Frm1MembershipDetails"
            ' The search state is saved before forwardNav, so returning here can restore the boxes
            ' and the filter.
            navigation.forwardNav(g_navChoice)

        Else
            Me.lblMessage.Text = "Please select a membership record"
        End If
    End Sub
    ''' <summary>
    ''' Works like BtnEdit_Click, but sends the user to Frm1History.
    ''' </summary>
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        g_requestingForm = Me.Name

        Me.lblMessage.Text = String.Empty
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty

        If Me.dgvMembers.SelectedRows.Count > 0 Then

            For index As Integer = 0 To Me.dgvMembers.RowCount - 1

                If Me.dgvMembers.Rows(index).Selected Then
                    g_peopleIDs.Add(CStr(Me.dgvMembers.Item(1, index).Value))
                    g_recordID = CLng(dgvMembers.Item(0, index).Value)
                    Exit For
                End If
            Next

            SetPCOGlobals()
            Call setMemberShipSearchScreenVariables()
            g_navChoice = "Frm1History"
            navigation.forwardNav(g_navChoice)

        Else
            Me.lblMessage.Text = "Please select a membership record"
        End If
    End Sub

End Class
