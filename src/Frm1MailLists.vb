' Lists people from the mailing-list queries in a grid and lets the user put selected people on
' the mail list, take them off, copy cells, export to Excel, or open one person for editing or
' history. GetInfo picks the source query from globals.g_mailListEntityType, trims or filters the
' rows, and hands them to FillGrid, which binds the grid and rebuilds its checkbox and notes
' columns. Filtered results are collected in dtResults, whose columns CreateGrid must add once
' before GetInfo first runs. Actions pass the selected IDs to other forms and to peopleDB through
' shared lists on globals, and every change is followed by another GetInfo call to refresh the
' grid.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class Frm1MailLists

    ' Shows entities that are on or could be placed on a mail list

    Dim m_requestingForm As String = String.Empty

    ''' <summary>
    ''' Replaced by the dataset returned from each GetInfo call; AddToDtResults, the export and the
    ''' last-name filter all read its "dtPeople" table.
    ''' </summary>
    Dim dsPeople As DataSet = New DataSet
    ''' <summary>
    ''' Its columns are added once in CreateGrid; GetInfo clears only its rows, in the filtered
    ''' branch, so later refreshes reuse the same schema.
    ''' </summary>
    Dim dtResults As DataTable = New DataTable

    Private Sub Frm1MailLists_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Form load
        Try
            lblTitle.Text = "Mailing Lists"

            ' Runs before the grid is built so the title and message labels are already placed
            ' when data arrives.
            SetFormCommonCode()

            ' Creates datagrid columns prior to filling
            CreateGrid()

            ' Retrieves data and fills grid
            GetInfo()

            ' Focus goes to the last-name box so typing straight away filters the grid through
            ' TxtboxLastName_TextChanged.
            TxtboxLastName.Select()
        Catch ex As Exception
            ' Errors during load are only written to the log, so the form can still open with an
            ' empty or partly built grid.
            CommonHelper.WriteErrorLog("Error occurred:  " & "Frm1MailLists.Frm1MailLists_Load: " & ex.Message & " : " & ex.StackTrace)
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        ' Form set up common to forms opened with NavigateTo
        Me.AcceptButton = BtnClose

        ' Current width and requesting form are copied from or into shared globals, so this must
        ' run after NavigateTo has set them.
        globals.g_formWidth = Width
        m_requestingForm = globals.g_requestingForm

        ' Shows any message left in g_message by the previous form, such as the export completion
        ' text.
        lblMessage.Text = globals.g_message

        ' Registers this form by name in the shared list of open input forms.
        globals.g_inputForms.Add(Me.Name)

        Dim icon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = icon

        ' Drops the first four characters of the form name for the caption, so "Frm1MailLists"
        ' becomes "MailLists".
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Defines this form's Key Down event behavior
        CommonHelper.frmKeyDown(e,
                    Me,
                    BtnClose)
    End Sub

    Private Sub CreateGrid()
        ' Creates a grid for results for those entities that meet the additional filters
        ' Save creating columns and filling grid till after filtering

        dtResults.Columns.Add("ID", GetType(Integer))
        ' Typed Date, so AddToDtResults' short-date string is converted back to a Date when the
        ' row is stored.
        dtResults.Columns.Add("dateEntered", GetType(Date))
        dtResults.Columns.Add("lastName", GetType(String))
        dtResults.Columns.Add("firstName", GetType(String))
        dtResults.Columns.Add("street", GetType(String))
        dtResults.Columns.Add("street2", GetType(String))
        dtResults.Columns.Add("city", GetType(String))
        dtResults.Columns.Add("state", GetType(String))
        dtResults.Columns.Add("zip", GetType(String))
        dtResults.Columns.Add("phone", GetType(String))
        dtResults.Columns.Add("email", GetType(String))
        ' Boolean so the checkbox column built in FillGrid can bind to it through
        ' DataPropertyName.
        dtResults.Columns.Add("mailList", GetType(Boolean))
        dtResults.Columns.Add("notes", GetType(String))
    End Sub

    Private Sub GetInfo()
        ' "InCompleteAddress" fetches people and keeps only those missing part of their address;
        ' any other value loads everyone on the mail list.
        If globals.g_mailListEntityType = "InCompleteAddress" Then
            ' If there's an increment rendering MapQuest useless

            globals.g_entityType = "All"

            ' Getting only those without all address info complete
            dsPeople = mailingListDB.GetPCOsForIncompleteAddresses("dtPeople")

            ' A row is kept if any of street, city, state or zip is empty; a row with all four
            ' filled falls to the Else and is marked deleted, so "12 Main" with an empty city
            ' stays.
            For Each row As DataRow In dsPeople.Tables("dtPeople").Rows
                If row("street") = String.Empty Then
                ElseIf row("city") = String.Empty Then
                ElseIf row("state") = String.Empty Then
                ElseIf row("zip") = String.Empty Then
                Else
                    row.Delete()
                End If
            Next

            ' Commits the deletions, physically removing the marked rows so Rows.Count and row
            ' indexes below only see incomplete addresses.
            dsPeople.Tables("dtPeople").AcceptChanges()
        Else
            ' Getting all those entities on a mail list
            dsPeople = mailingListDB.GetPCOsForMailList("dtPeople")
        End If

        ' Start values only; each is overwritten in the loop before it is read.
        Dim nID As Integer = 0
        Dim filterDate As Date = "1900-01-01"
        Dim rowPointer As Integer = 0

        ' Without rows there is nothing to filter or bind, so the grid is cleared in the Else
        ' branch instead.
        If dsPeople IsNot Nothing AndAlso dsPeople.Tables("dtPeople").Rows.Count > 0 Then
            ' When no extra filter is set the whole query result is bound directly; otherwise only
            ' rows passing a date filter are copied into dtResults.
            If cMailListQuery.additionalFilters = False Then
                ' If no additional filters then fill grid
                FillGrid()
            Else
                ' Start from an empty result set
                dtResults.Rows.Clear()

                ' Otherwise apply additional filters
                For rowPointer = 0 To dsPeople.Tables("dtPeople").Rows.Count - 1
                    ' The person's ID is passed to each per-person date query below; there is one
                    ' database call per enabled filter per row.
                    nID = dsPeople.Tables("dtPeople").Rows(rowPointer)("ID")

                    ' Check for all three possible null date filter fields against each potential row

                    ' Filter on "added to database"
                    If cMailListQuery.addedToDatabase > 0 Then
                        ' Cutoff is today minus the chosen number of years, so a value of 3 checks
                        ' for an entry since three years before today.
                        filterDate = DateAdd(DateInterval.Year, (0 - cMailListQuery.addedToDatabase), Today)


                        Dim dsAddedToDatabase As DataSet = mailingListDB.getAddedToDatabase("dtAddedToDatabasen", nID, filterDate)
                        If dsAddedToDatabase.Tables("dtAddedToDatabasen").Rows.Count > 0 Then
                            AddToDtResults(rowPointer)
                            ' The filters are joined by "or": the first filter that matches adds
                            ' the row and skips the rest, so one person is never added twice.
                            Continue For
                        End If
                    End If

                    ' Filter on "adopted an animal"
                    If cMailListQuery.adoptedAnAnimal > 0 Then
                        filterDate = DateAdd(DateInterval.Year, (0 - cMailListQuery.adoptedAnAnimal), Today)


                        Dim dsAdoptedAnAnimal As DataSet = mailingListDB.getAdoptedAnAnimal("dtAdoptedAnAimal", nID, filterDate)
                        If dsAdoptedAnAnimal.Tables("dtAdoptedAnAimal").Rows.Count > 0 Then
                            AddToDtResults(rowPointer)
                            Continue For
                        End If
                    End If

                    ' Filter on "made a donatiom"
                    If cMailListQuery.madeADonation > 0 Then
                        ' Donation is the last filter checked, so a match here adds the row
                        ' without needing a Continue For.
                        filterDate = DateAdd(DateInterval.Year, (0 - cMailListQuery.madeADonation), Today)


                        Dim dsMadeADonation As DataSet = mailingListDB.getMadeADonation("dtMadeADonation", nID, filterDate)
                        If dsMadeADonation.Tables("dtMadeADonation").Rows.Count > 0 Then
                            AddToDtResults(rowPointer)
                        Else

                        End If
                    Else

                    End If
                Next
                ' Fill grid with all those that meet the criteria
                FillGrid()
            End If
        Else
            ' With no rows the grid lets go of the last query's table, so it shows none of them.
            DgvPeople.DataSource = Nothing
        End If

        ' The count reflects the grid rows after binding, so it matches what the user sees for
        ' either the full or filtered result.
        If DgvPeople.Rows.Count = 0 Then
            lblCount.Text = "0 PCOs meet the selected criteria"
        Else
            ' FormatNumber with zero decimals and digit grouping, so 1234 rows show as "1,234" in
            ' the default number format.
            lblCount.Text = FormatNumber(DgvPeople.Rows.Count, 0, vbUseDefault, vbTrue) & " PCOs meet the selected criteria"
            ' Reselects the row of the record the user last acted on, if any, after every refresh.
            SelectRows()
        End If
    End Sub

    ''' <summary>
    ''' s_rowPointer is an index into dsPeople's "dtPeople" table, valid only for the table loaded
    ''' by the current GetInfo call.
    ''' </summary>
    Private Sub AddToDtResults(s_rowPointer As Object)
        ' Add the row to the results datatable that meets all the filter criteria 
        ' Dt to passed to the Datagrid for appropriate filling
        Dim dr As DataRow

        dr = dtResults.NewRow()

        dr("ID") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("ID")
        ' Stored as a short date string, which the Date-typed column parses back into a date.
        dr("dateEntered") = Convert.ToDateTime(dsPeople.Tables("dtPeople").Rows(s_rowPointer)("dateEntered")).ToShortDateString()
        dr("lastName") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("lastName")
        dr("firstName") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("firstName")
        dr("street") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("street")
        dr("street2") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("street2")
        dr("city") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("city")
        dr("state") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("state")
        dr("zip") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("zip")
        dr("phone") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("phone")
        dr("email") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("email")
        dr("mailList") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("mailList")
        ' "Notes" finds the "notes" column because DataTable column lookup falls back to a
        ' case-insensitive match.
        dr("Notes") = dsPeople.Tables("dtPeople").Rows(s_rowPointer)("notes")

        ' Row order in dtResults follows the order rows were found in dsPeople.
        dtResults.Rows.Add(dr)
    End Sub

    Private Sub FillGrid()
        ' Filles the reentity grid
        DgvPeople.ClearSelection()

        ' Header font is set on each fill; it does not depend on which table is bound.
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        ' The columns added by the last fill go before binding, so the new binding generates its own
        ' mailList and notes columns.
        If DgvPeople.Columns.Contains("chk") Then DgvPeople.Columns.Remove("chk")
        If DgvPeople.Columns.Contains("notesColumn") Then DgvPeople.Columns.Remove("notesColumn")
        With DgvPeople
            ' Binds dtResults when filters were applied, otherwise the query table itself; both
            ' have the same column names, so the column setup below fits either.
            If cMailListQuery.additionalFilters Then
                .DataSource = dtResults
            Else
                .DataSource = dsPeople.Tables("dtPeople")
            End If
        End With

        ' ID and dateEntered stay bound but hidden; SelectRows and PopulatePeopleIds still read
        ' the ID from cell 0.
        With DgvPeople.Columns("ID")
            .Visible = False
        End With

        With DgvPeople.Columns("dateEntered")
            .Visible = False
        End With

        With DgvPeople.Columns("lastName")
            .Width() = 85
            .HeaderText = "Last Name"
            ' Only the name and street columns get automatic sorting; the others keep their
            ' default sort mode.
            .SortMode = DataGridViewColumnSortMode.Automatic
        End With

        With DgvPeople.Columns("firstName")
            .Width() = 85
            .HeaderText = "First Name"
            .SortMode = DataGridViewColumnSortMode.Automatic
        End With

        With DgvPeople.Columns("street")
            .Width() = 110
            .HeaderText = "Street"
            .SortMode = DataGridViewColumnSortMode.Automatic
        End With

        With DgvPeople.Columns("street2")
            .Width() = 75
            .HeaderText = "Street2"
        End With

        With DgvPeople.Columns("city")
            .Width() = 75
            .HeaderText = "City"
        End With

        With DgvPeople.Columns("state")
            .Width() = 40
            .HeaderText = "State"
        End With

        With DgvPeople.Columns("zip")
            .Width() = 75
            .HeaderText = "Zip"
        End With

        With DgvPeople.Columns("phone")
            .Width() = 75
            .HeaderText = "Phone"
        End With

        With DgvPeople.Columns("email")
            .Width() = 75
            .HeaderText = "Email"
        End With

        With DgvPeople.Columns("mailList")
            .Width() = 60
            .HeaderText = "Mail List"
        End With

        With DgvPeople.Columns("notes")
            .Width() = 200
            .HeaderText = "Notes"
        End With

        ' Delete the column if it exists
        If Not DgvPeople.Columns.Item("chk") Is Nothing Then
            If DgvPeople.Columns.Item("chk").Name = "chk" Then
                DgvPeople.Columns.Remove("chk")
            End If
        End If

        ' Add a CheckBox column to the DataGridView Control
        Dim dgvChkCol As New DataGridViewCheckBoxColumn

        ' Set the properties of the CheckBox column
        With dgvChkCol
            ' Bound to the mailList field, so the checkbox reflects each record's stored value
            ' while the plain mailList column is hidden below.
            .DataPropertyName = "mailList"
            .HeaderText = "Mail List"
            .Name = "chk"
            .Width = 60
        End With
        ' Added after binding, so it appears as the last column in the grid.
        DgvPeople.Columns.Add(dgvChkCol)

        ' The bound mailList column stays in the grid for data but is hidden so only the checkbox
        ' version shows.
        With DgvPeople.Columns("mailList")
            .Visible = False
            .Width() = 60
            .HeaderText = "Mail List"
        End With

        ' Delete the column if it exists
        If Not DgvPeople.Columns.Item("notesColumn") Is Nothing Then
            If DgvPeople.Columns.Item("notesColumn").Name = "notesColumn" Then
                DgvPeople.Columns.Remove("notesColumn")
            End If
        End If

        ' Add a notes column to the DataGridView Control
        Dim dgvNotesCol As New DataGridViewTextBoxColumn

        ' Set the properties of the notes column
        With dgvNotesCol
            ' A separate text column bound to the same notes field, added after the checkbox
            ' column so notes show at the far right.
            .DataPropertyName = "notes"
            .HeaderText = "Notes"
            .Name = "notesColumn"
            .Width = 200
        End With
        DgvPeople.Columns.Add(dgvNotesCol)

        With DgvPeople.Columns("notes")
            .Visible = False
            .Width() = 200
            .HeaderText = "Notes"
        End With

    End Sub

    Private Sub SelectRows()
        ' Based on record ID passed in, highlight the rows to be acted on
        DgvPeople.ClearSelection()

        ' A single result is always selected, regardless of any stored record ID.
        If DgvPeople.Rows.Count = 1 Then
            DgvPeople.Rows(0).Selected = True
        Else
            ' With no stored record ID (zero, as after the mail-list buttons) the selection is
            ' left empty.
            If globals.g_recordID > 0 Then
                Dim r As Integer

                For r = 0 To DgvPeople.RowCount - 1
                    ' Compares the stored ID with cell 0, the hidden ID column, and stops at the
                    ' first match.
                    If globals.g_recordID = DgvPeople.Rows(r).Cells(0).Value Then 'record ID in First columen
                        DgvPeople.Rows(r).Selected = True
                        Exit For
                    End If
                Next
                For r = 0 To DgvPeople.RowCount - 1
                    ' Scrolls so the selected row is the first one displayed.
                    If DgvPeople.Rows(r).Selected = True Then DgvPeople.FirstDisplayedScrollingRowIndex = r : Exit For
                Next
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Exit form
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Display user guide in browser  
        Try
            lblMessage.Text = String.Empty
            globals.g_message = String.Empty

            Process.Start("https://docs.example/user-guide/viewing___managing_mail_lists.htm")

        Catch ex As Exception
            ' Any failure to start the browser is reported with this message rather than the
            ' exception text.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Function checkRowSelect() As Boolean
        ' Check to go 1 action is menaingful

        lblMessage.Text = String.Empty
        ' Clears the shared message too, so the next form opened does not show a stale one.
        globals.g_message = String.Empty

        ' Clears the shared row-number list on each check, before any navigation that could read
        ' it.
        globals.g_rowNumbers.Clear()

        ' Determine how many rows are selected
        Select Case DgvPeople.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a PCO"
                Return False
            Case 1
                ' Fills the shared ID list and sets g_recordID from the selected row before the
                ' person globals are loaded.
                PopulatePeopleIds()

                ' If we haven't readded the value in the list it won't update the record
                peopleDB.SetPCOGlobals()

                Return True
            Case Else
                lblMessage.Text = "You may only select one PCO"
                Return False
        End Select
    End Function

    Private Sub PopulatePeopleIds()
        ' Gather up entities to be acted on

        ' Make sure these values are clear
        globals.g_peopleIDs.Clear()
        ' Both lists are rebuilt from scratch so IDs from an earlier selection never carry over.
        globals.g_peopleNames.Clear()

        ' Rows are scanned in grid order, so the ID lists follow display order rather than click
        ' order.
        If DgvPeople.RowCount > 0 Then
            Dim r As Integer

            For r = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(r).Selected = True Then
                    ' Populate for action
                    globals.g_peopleIDs.Add(DgvPeople.Rows(r).Cells(0).Value)

                    ' Populate for later determination on deletion action
                    globals.g_peopleNames.Add(DgvPeople.Rows(r).Cells(1).Value)

                    ' With several rows selected, g_recordID ends as the ID of the last selected
                    ' row in grid order.
                    globals.g_recordID = DgvPeople(0, r).Value
                End If
            Next
        End If
    End Sub

    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' Open this entity for editing
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty

        ' Double-click reuses the Edit button path, including the single-row check.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnMailList_Click(sender As Object, e As EventArgs) Handles BtnMailList.Click
        ' Add this entity to the mail list
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty


        ' Resets the stored ID so the refresh after the update does not reselect an earlier row.
        globals.g_recordID = 0

        PopulatePeopleIds()

        globals.g_rowNumbers.Clear()

        ' The mail-list view already holds only people on the list, so adding is refused there.
        If globals.g_mailListEntityType = "MailListComplete" Then
            lblMessage.Text = "PCO’s already on mail list"
            Exit Sub
        End If

        ' An empty ID list means nothing was selected, which ends with the "Please select a PCO"
        ' message.
        If globals.g_peopleIDs.Count > 0 Then
            Select Case MessageBox.Show("Put the selected PCOs on the mail list?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.OK
                    ' Mark record(s) in database
                    ' Every selected PCO is changed, not only the first.
                    For Each personID As String In globals.g_peopleIDs
                    Dim status As Boolean = peopleDB.PutOnMailList(personID)

                    ' Check status of peopleDB.PutOnMailList
                    If status = False Then
                        MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                    Next

                    ' Reloads the query so the grid and count reflect the changed mail-list flags.
                    GetInfo()

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        End If

        lblMessage.Text = "PCO(s) added to mail list"
    End Sub

    Private Sub BtnRemoveMailList_Click(sender As Object, e As EventArgs) Handles BtnRemoveMailList.Click
        ' Remove this entity from the mail list
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty


        ' Same reset as the add button, so the refresh does not reselect a row by an old ID.
        globals.g_recordID = 0

        PopulatePeopleIds()

        globals.g_rowNumbers.Clear()

        ' The not-on-list view cannot remove anyone, so the action stops with a message.
        If globals.g_mailListEntityType = "NotMailList" Then
            lblMessage.Text = "PCOs already not on mail list"
            Exit Sub
        End If

        ' Checked after PopulatePeopleIds, so with nothing selected the ID lists are already
        ' empty.
        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select at least one PCO"
            Exit Sub
        End If

        If globals.g_peopleIDs.Count > 0 Then
            Select Case MessageBox.Show("Remove the selected PCOs from the mail list?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.OK

                    ' An empty reason is passed for every removal; no reason is asked of the user.
                    Dim reason As String = String.Empty
                    ' Mark record(s) in database
                    ' Every selected PCO is changed, not only the first.
                    For Each personID As String In globals.g_peopleIDs
                    ' Each person is removed in turn; the first failure shows an error and stops,
                    ' leaving earlier removals in place without a refresh.
                    Dim status As Boolean = peopleDB.RemoveFromMailList(reason, personID)

                    ' Check status of peopleDB.RemoveFromMailList
                    If status = False Then
                        MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                    Next

                    ' Refreshes the grid so removed people drop out of views that list only
                    ' mail-list members.
                    GetInfo()

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        lblMessage.Text = "PCO(s) removed from mail list"
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        ' Copy selection in grid
        lblMessage.Text = String.Empty
        globals.g_message = String.Empty

        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                ' Ensure that the table contains more than one row              
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(DgvPeople.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' ExternalException arises when the clipboard is held by another process, so the
                ' user is asked to try again.
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub

    Private Sub BtnExportToExcel_Click(sender As Object, e As EventArgs) Handles BtnExportToExcel.Click
        ' Exports grid to Excel
        Try
            ' Cleared so the refresh triggered below does not reselect any row.
            globals.g_recordID = 0

            lblMessage.Text = String.Empty
            globals.g_message = String.Empty

            ' Records this form as the requester before navigation back after the export.
            globals.g_requestingForm = Me.Name

            ' Re-runs the queries so the export uses current data and, with filters on, a freshly
            ' built dtResults.
            GetInfo()

            If dsPeople IsNot Nothing AndAlso dsPeople.Tables("dtPeople").Rows.Count > 0 Then

                ' Create a table to export from
                Dim dt As DataTable = If(cMailListQuery.additionalFilters, dtResults, dsPeople.Tables(0))

                ' Thirteen headers in the same order as the thirteen data columns, so header i
                ' sits above table column i.
                Dim ColumnHeaderText() As String = {"ID",
                                                    "DateEntered",
                                                    "LastName",
                                                    "FirstName",
                                                    "Street",
                                                     "Street2",
                                                     "City",
                                                     "State",
                                                     "Zip",
                                                     "Phone",
                                                     "Email",
                                                     "MailList",
                                                     "Notes"}

                ExportToExcel(dt, ColumnHeaderText)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ExportToExcel(excelDataTbl As DataTable, ParamArray ColumnHeaderText() As String)
        Dim xlApp As Excel.Application

        ' Starts Excel through COM late binding; a machine without Excel fails here and the caller
        ' shows the exception message.
        xlApp = CreateObject("Excel.Application")

        Dim xlWkBk As Excel.Workbook
        Dim xlWkSht As Excel.Worksheet

        xlWkBk = xlApp.Workbooks.Add
        xlWkSht = xlWkBk.ActiveSheet

        With excelDataTbl
            Dim obj As Object = Reflection.Missing.Value
            For i = 0 To ColumnHeaderText.Length - 1
                ' Excel cells are 1-based, so header i goes to row 1, column i + 1.
                xlWkSht.Cells(1, i + 1) = ColumnHeaderText(i)
                xlWkSht.Cells(1, i + 1).Font.Bold = True
            Next i

            For r As Integer = 0 To .Rows.Count - 1
                For c As Integer = 0 To .Columns.Count - 1
                    ' Data starts on row 2 below the headers; table row 0, column 2 lands in Excel
                    ' cell row 2, column 3.
                    xlWkSht.Cells(r + 2, c + 1) = .Rows(r).Item(c)
                Next c
            Next r

            ' Sizes every column to its content after all values are written.
            xlWkSht.Columns.AutoFit()

            Dim exportPath As String = "d:\mail-Excel.xls"

            ' Any existing file at the export path is deleted first so SaveAs writes a new one.
            If IO.File.Exists(exportPath) Then IO.File.Delete(exportPath)

            xlWkBk.SaveAs(exportPath)
            xlWkBk.Close()
            ' Closes the workbook and quits Excel so the started Excel process does not stay open.
            xlApp.Quit()
            xlApp = Nothing
            ' Stored in g_message, which SetFormCommonCode copies into lblMessage when the next
            ' form opens.
            globals.g_message = "Excel import completed to " & (exportPath) & " folder."

            ' Returns to the previous form and then closes this one, so the export also ends this
            ' screen.
            navigation.backwardNav()
            Me.Close()
        End With
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        'Edit the current record

        If checkRowSelect() = True Then
            ' Edit mode and this form's name are set in globals so the person form knows how to
            ' open and where to return.
            globals.g_peopleMode = "edit"

            globals.g_requestingForm = Me.Name

            globals.g_navChoice = "Frm1Person"
            navigation.forwardNav(globals.g_navChoice)
        End If
    End Sub

    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        'View the history of the current record

        If checkRowSelect() = True Then
            ' History opens in view mode, using the same single-row check as Edit.
            globals.g_peopleMode = "view"

            globals.g_requestingForm = Me.Name

            globals.g_navChoice = "Frm1History"
            navigation.forwardNav(globals.g_navChoice)
        End If
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Filter this entity type

        If DgvPeople.DataSource IsNot Nothing AndAlso CType(DgvPeople.DataSource, DataTable).Rows.Count > 0 Then
            ' Filters on lastName as the text changes, using dsPeople's "dtPeople" table and the
            ' grid.
            CommonHelper.gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
        End If
    End Sub

End Class
