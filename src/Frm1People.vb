' Shows the people, companies and organizations returned by peopleDB in DgvPeople, narrowed by the
' entity-type combo and a last-name filter, and sends the user on to other screens through
' forwardNav. GetThePeopleList fetches the data, and Fillgrid binds it and adds its own mail-list
' and notes columns. SelectRows then colors flagged rows and reselects the rows whose IDs are
' still in g_peopleIDs. Every action works through shared g_ globals: grid selections are copied
' into g_peopleIDs and g_peopleNames, g_personID and g_requestingForm are set, and only then is
' forwardNav called with the target form name. Menu items call PreNav first to blank that shared
' state, while the action combo and attachments icon call DoComboBoxPreNav, which refills the
' selection instead.
Imports System.IO

Partial Public Class Frm1People
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

    ''' <summary>
    ''' Holds the dataset from the latest fetch; it is replaced on each refresh and is also handed
    ''' to gridFilter for the last-name filter.
    ''' </summary>
    Dim dsPeople As New DataSet
    Dim dtPeople As New DataTable
    Dim lstPeople As New List(Of cPeople)
    ''' <summary>
    ''' Plural noun for lblCount, chosen from the entity-type combo in GetThePeopleList, e.g.
    ''' "People" in "1,234 People".
    ''' </summary>
    Dim s_labelText As String = String.Empty
    ''' <summary>
    ''' Snapshot of g_requestingForm taken at load, before this form's own actions overwrite the
    ''' global with its name.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Raw text of the chosen action-combo item; the stars in the item text are part of the values
    ''' matched in the Select Case.
    ''' </summary>
    Dim m_choice As String = String.Empty

#End Region

    ''' <summary>
    ''' Load order matters: common setup and sizing come first, then the combo index, then the
    ''' fetch, so GetThePeopleList sees the restored entity type. Setting SelectedIndex to a new
    ''' value also raises CmbboxShowEntityType_SelectedIndexChanged, which runs GetThePeopleList on
    ''' its own; the explicit call below covers the case where the index did not change.
    ''' </summary>
    Private Sub Frm1People_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Manage People, Companies, and Organizations"
            SetFormCommonCode()
            Me.BackColor = Color.FromName(g_mainPagesColor)

            'Set np form width and height
            Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
            Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
            ' Only a primary screen of exactly 1366 by 768 pixels shrinks the form to 1120 by 683;
            ' every other resolution keeps the designer size.
            If screenWidth = 1366 And screenHeight = 768 Then
                Me.Width = 1120
                Me.Height = 683
            End If

            'Set maximized for a specific rescue
            If g_rescueAcronym = "SOAR" Then
                Me.WindowState = FormWindowState.Maximized
            End If

            'Set Dropdowns
            Select Case g_entityType
                ' Maps the remembered g_entityType back onto the combo. Both "Company" and "CorO"
                ' land on index 2, since GetThePeopleList stores index 2 as "CorO". A value that
                ' matches no case leaves the combo at its designer index.
                Case "All"
                    Me.CmbboxShowEntityType.SelectedIndex = 0
                Case "Person"
                    Me.CmbboxShowEntityType.SelectedIndex = 1
                Case "Company", "CorO"
                    Me.CmbboxShowEntityType.SelectedIndex = 2
                Case "Organization"
                    Me.CmbboxShowEntityType.SelectedIndex = 3
            End Select

            ' Reads CmbboxShowEntityType.SelectedIndex, so it must follow the Select Case above.
            GetThePeopleList()

            ' Puts the cursor in the last-name box so typing immediately filters the grid through
            ' TxtboxLastName_TextChanged.
            Me.TxtboxLastName.Select()
        Catch ex As Exception
            ' Any failure during load is logged with message and stack trace, and the user gets
            ' only a generic notice; the form still opens with whatever was set up before the
            ' failure.
            WriteErrorLog("Error occurred:  Frm1People.Frm1People_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

#Region "Preparing and Populating the Form"

    ''' <summary>
    ''' Setup shared with other screens: wires Enter to the Close button, picks up the message and
    ''' requesting form left by the previous screen, and builds the window title.
    ''' </summary>
    Private Sub SetFormCommonCode()
        ' With BtnClose as the AcceptButton, pressing Enter on the form triggers BtnClose_Click,
        ' which closes it.
        AcceptButton = BtnClose
        g_formWidth = Screen.PrimaryScreen.WorkingArea.Width
        m_requestingForm = g_requestingForm
        ' Shows text left in g_message by the previous screen. For example, after a deletion
        ' BtnDelete_Click_1 sets the "Deleted" message and reopens this form, which displays it
        ' here.
        Me.lblMessage.Text = g_message
        Dim ico As New Icon(myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name, so "Frm1People" becomes "People" in
        ' the window title.
        Dim frmName As String = (Me.Name).Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmName
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Key handling is delegated to the shared frmKeyDown, with BtnClose as the only button
        ' passed in.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Starts a new record: the selection, person ID, message, identification and photo are cleared
    ''' so Frm1Person opens in "addNew" mode with nothing carried over. g_requestingForm records
    ''' this form as the one to come back to.
    ''' </summary>
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        g_peopleIDs.Clear()
        g_personID = 0
        g_message = String.Empty
        Me.lblMessage.Text = String.Empty
        g_pcoIdentification = String.Empty
        g_pcoPhoto = Nothing
        g_peopleMode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Person"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Copies every selected row's ID (column 0) and name (column 1) into the shared lists, in grid
    ''' order, as strings. Both lists are cleared first, so nothing from an earlier selection
    ''' survives. g_lastName and g_firstName end up holding the last selected row's values, which
    ''' the delete confirmation reads.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        If DgvPeople.RowCount > 0 Then
            For i = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add(CType(DgvPeople.Rows(i).Cells(0).Value, String))
                    g_peopleNames.Add(CType(DgvPeople.Rows(i).Cells(1).Value, String))
                    g_lastName = CType(DgvPeople(1, i).Value, String)
                    ' An empty first name leaves g_firstName as it was instead of blanking it, so
                    ' a row without a first name keeps whatever g_firstName held before, possibly
                    ' from another row or screen.
                    If DgvPeople(2, i).Value = String.Empty Then
                    Else
                        g_firstName = CType(DgvPeople(2, i).Value, String)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs after every bind, because rebinding rebuilds the rows and drops both their colors and
    ''' the selection. Flagged rows are colored first, then rows whose ID appears in g_peopleIDs are
    ''' reselected, and the grid scrolls to the first of them.
    ''' </summary>
    Private Sub SelectRows()
        DgvPeople.ClearSelection()
        For i = 0 To DgvPeople.Rows.Count - 1
            ' Column 11 is read by position, so it depends on the column order the bound table
            ' produces. The two columns Fillgrid appends come after all generated ones, so they do
            ' not shift it.
            If DgvPeople(11, i).Value = True Then
                DgvPeople.Rows(i).DefaultCellStyle.BackColor = Color.FromName(g_flaggedItemsColor)
            End If
        Next
        ' Each stored ID is compared with every row, so the cost grows as IDs times rows. With no
        ' stored IDs, nothing is selected and the scroll position stays put.
        If g_peopleIDs.Count > 0 Then
            For i = 0 To g_peopleIDs.Count - 1
                For r = 0 To DgvPeople.RowCount - 1
                    If g_peopleIDs(i) = DgvPeople.Rows(r).Cells(0).Value Then
                        DgvPeople.Rows(r).Selected = True
                    End If
                Next
            Next
            ' Scrolls so the first selected row in grid order becomes the top visible row; Exit
            ' For stops after that one.
            For i = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    DgvPeople.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the grid for the chosen entity type and updates lblCount. Index 3 matches no case,
    ''' so g_entityType keeps its last value and the count label gets no noun.
    ''' </summary>
    Private Sub GetThePeopleList()
        ' Clearing the old dataset also empties the table the grid is still bound to, so if the
        ' new fetch has no rows the grid shows nothing.
        If dsPeople IsNot Nothing Then dsPeople.Clear()
        If lstPeople.Count > 0 Then lstPeople.Clear()
        s_labelText = String.Empty
        Select Case Me.CmbboxShowEntityType.SelectedIndex
            Case 0
                g_entityType = "All"
                s_labelText = "PCOs"
            Case 1
                g_entityType = "Person"
                s_labelText = "People"
            Case 2
                g_entityType = "CorO"
                s_labelText = "Companies and Organizations"
        End Select

        ' The fetch takes only the table name, and g_entityType is set just above it. The returned
        ' dataset replaces dsPeople, and "dtPeople" is the table name every later lookup uses.
        dsPeople = peopleDB.GetPeopleByEntityType("dtPeople")

        ' If the fetch returns Nothing, the grid and lblCount are left untouched.
        If dsPeople IsNot Nothing Then
            ' With zero rows the grid is not rebound and lblCount shows a zero count.
            If dsPeople.Tables("dtPeople").Rows.Count > 0 Then
                Fillgrid()
                Dim numberOfRows As Integer = 0
                numberOfRows = DgvPeople.Rows.Count
                ' The count is taken from the grid after binding and formatted with no decimals
                ' and digit grouping: 1234 rows give "1,234 People".
                Me.lblCount.Text = FormatNumber(numberOfRows, 0, , TriState.True) & " " & s_labelText
            Else
                Me.lblCount.Text = "0 " & s_labelText
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds DgvPeople to the fetched table and sets headers, widths and sort modes on the
    ''' generated columns. It then swaps the mail-list and notes data columns for a checkbox and a
    ''' wider text column, and finally restores colors and selection through SelectRows.
    ''' </summary>
    Private Sub Fillgrid()

        DgvPeople.ClearSelection()
        ' Headers use the form's default font, in bold.
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        ' The columns added by the last fill go before binding, so the new binding generates its own
        ' mailList and notes columns.
        If DgvPeople.Columns.Contains("chk") Then DgvPeople.Columns.Remove("chk")
        If DgvPeople.Columns.Contains("notesColumn") Then DgvPeople.Columns.Remove("notesColumn")
        With DgvPeople
            ' Binding generates one column per table column, named after it; the named lookups
            ' below depend on those names, such as "lastName" and "email".
            .DataSource = dsPeople.Tables("dtPeople")
        End With
        ' With no generated columns, the configuration and extra columns are skipped, but
        ' SelectRows still runs.
        If DgvPeople.Columns.Count > 0 Then
            ' The ID column stays in the grid, hidden, because PopulatePeopleIds, SelectRows and
            ' the edit and navigation handlers read it as column 0.
            With DgvPeople.Columns("ID")
                .Visible = False
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            With DgvPeople.Columns("lastName")
                .Width = 120
                .HeaderText = "Last Name"
                .Visible = True
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("firstName")
                .Width = 120
                .HeaderText = "First Name"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("street")
                .Width = 150
                .HeaderText = "Street"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("street2")
                .Width = 75
                .HeaderText = "Street2"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("city")
                .Width = 100
                .HeaderText = "City"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("state")
                .Width = 40
                .HeaderText = "State"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("zip")
                .Width = 70
                .HeaderText = "Zip"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("phone")
                .Width = 85
                .HeaderText = "Phone"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("email")
                .Width = 100
                .HeaderText = "Email"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            If Not DgvPeople.Columns("chk") Is Nothing Then
                If DgvPeople.Columns("chk").Name = "chk" Then
                    DgvPeople.Columns.Remove("chk")
                End If
            End If
            ' The checkbox column is bound through DataPropertyName to the same mailList data, so
            ' it shows each row's mail-list state. Being added after binding places it after all
            ' generated columns.
            Dim ChkBoxColumn As New DataGridViewCheckBoxColumn()
            ChkBoxColumn.DataPropertyName = "mailList"
            Me.DgvPeople.Columns.Add(ChkBoxColumn)
            ChkBoxColumn.HeaderText = "Mail List"
            ' "chk" is the name the next Fillgrid looks for when removing this column before
            ' rebinding.
            ChkBoxColumn.Name = "chk"
            ChkBoxColumn.Width = 68


            ' The generated mailList column is hidden, so only the checkbox version is visible.
            With DgvPeople.Columns("mailList")
                .Visible = False
                .HeaderText = "Mail List"
            End With

            If Not DgvPeople.Columns("notesColumn") Is Nothing Then
                If DgvPeople.Columns("notesColumn").Name = "notesColumn" Then
                    DgvPeople.Columns.Remove("notesColumn")
                End If
            End If
            ' A second column bound to the notes data gives notes a 200-pixel column named
            ' "notesColumn", which the next fill removes by that name.
            Dim notesBoxColumn As New DataGridViewTextBoxColumn()
            notesBoxColumn.DataPropertyName = "notes"
            Me.DgvPeople.Columns.Add(notesBoxColumn)
            notesBoxColumn.HeaderText = "Notes"
            notesBoxColumn.Name = "notesColumn"
            notesBoxColumn.Width = 200


            ' The generated notes column is hidden in favour of the wider one just added.
            With DgvPeople.Columns("notes")
                .Visible = False
                .HeaderText = "Notes"
            End With

            With DgvPeople.Columns("flag")
                .Visible = False
            End With
        End If

        ' Must come last, after the columns are final and the rows exist, since it colors and
        ' selects those rows.
        SelectRows()
    End Sub

    ''' <summary>
    ''' Copies the selected cells to the clipboard in the grid's own clipboard format and reports
    ''' the result in lblMessage.
    ''' </summary>
    Private Sub CopySelection_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' GetClipboardContent builds the data object from the selected cells.
                    ' SetDataObject throws ExternalException when the clipboard cannot be opened,
                    ' which is caught below.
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


#End Region

#Region "Nav Panel"

    ''' <summary>
    ''' Changing the entity type refetches the list, and the IDs still in g_peopleIDs let SelectRows
    ''' reselect any rows that are still listed.
    ''' </summary>
    Private Sub CmbboxShowEntityType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxShowEntityType.SelectedIndexChanged
        GetThePeopleList()
        lblMessage.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Shows the thumbnail of the current row's first artifact when it is a photo. The ID comes
    ''' from CurrentRow, not from every selected row, and is also stored in g_recordID.
    ''' </summary>
    Private Sub DgvPeople_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvPeople.MouseClick
        If DgvPeople.SelectedRows.Count > 0 Then
            Dim index As Integer = 0
            index = DgvPeople.CurrentRow.Index
            Dim artifactType As String = String.Empty
            ' The old image is disposed before the box is cleared, releasing its resources before
            ' a new one is loaded.
            If picboxPhoto.Image IsNot Nothing Then picboxPhoto.Image.Dispose()
            picboxPhoto.Image = Nothing
            g_recordID = CType(DgvPeople(0, index).Value, Long)
            'Choose which photo to show in thumbnail Window Pane
            If artifactType = "Web" Then
                'pic is shown from Web source
            Else
                ' The Long ID is narrowed to Integer for the lookup.
                Dim ds As DataSet = peopleDB.GetPhotoForPeopleScreen("dtArtifact", CType(g_recordID, Integer))

                ' Only the first returned row is used; with no dataset or no artifact rows, the
                ' box stays empty from the clearing above.
                If ds IsNot Nothing AndAlso ds.Tables("dtArtifact").Rows.Count > 0 Then
                    ' A database null artifact type becomes an empty string, which then falls into
                    ' the clearing branch below.
                    Dim s_artifactType As String = CType(IIf(Not IsDBNull(ds.Tables("dtArtifact").Rows(0).Item("artifactType")), ds.Tables("dtArtifact").Rows(0).Item("artifactType"), String.Empty), String)
                    ' Only an artifact type of exactly "Photo" is drawn; any other type leaves the
                    ' box empty.
                    If Not String.IsNullOrEmpty(s_artifactType) AndAlso s_artifactType.Equals("Photo") Then
                        Dim imageThumbnail As Byte()
                        Dim ms_imageThumbnail As MemoryStream
                        imageThumbnail = CType(IIf(Not IsDBNull(ds.Tables("dtArtifact").Rows(0).Item("imageThumbnail")), ds.Tables("dtArtifact").Rows(0).Item("imageThumbnail"), Nothing), Byte())

                        If imageThumbnail IsNot Nothing Then
                            ' The stream is left open because Image.FromStream needs its stream
                            ' for the lifetime of the image.
                            ms_imageThumbnail = New MemoryStream(imageThumbnail)
                            picboxPhoto.Image = Image.FromStream(ms_imageThumbnail)
                        End If
                    Else
                        picboxPhoto.Image = Nothing
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when at least one membership type exists; the result gates the Membership
    ''' combo item and menu item.
    ''' </summary>
    Private Function CheckForMembershipTypes() As Boolean
        Dim ds As DataSet = membershipDB.GetMembershipTypes("dtMembershipTypes")
        If ds.Tables("dtMembershipTypes").Rows.Count = 0 Then
            CheckForMembershipTypes = False
        Else
            CheckForMembershipTypes = True
        End If
        Return CheckForMembershipTypes
    End Function

    ''' <summary>
    ''' Returns False only when a dataset comes back with an empty events table; a Nothing dataset
    ''' counts as events existing.
    ''' </summary>
    Private Function CheckForEvents() As Boolean
        Dim ds As DataSet = eventsDB.GetTheEventList("dtEvents")
        If ds IsNot Nothing AndAlso ds.Tables("dtEvents").Rows.Count = 0 Then
            CheckForEvents = False
        Else
            CheckForEvents = True
        End If
        Return CheckForEvents
    End Function

    ''' <summary>
    ''' Opens the help page for this screen in the default browser; any failure to start it shows a
    ''' fixed notice instead.
    ''' </summary>
    Private Sub BtnHelp_Click_1(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://www.shelter-docs.example/User-Guide-V2/exploring_the_manage_people__companies__and_organizations_screen.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' With an empty bound table, typing does not filter.
        If DgvPeople.DataSource IsNot Nothing AndAlso CType(DgvPeople.DataSource, DataTable).Rows.Count > 0 Then
            ' Each keystroke passes the text box, the lastName column, the dataset and the grid to
            ' the shared gridFilter.
            gridFilter(Me.TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same path as the Edit button, including its single-selection
    ''' check.
    ''' </summary>
    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' When Tab is typed, moves to column 1 of the next row, wrapping from the last row back to the
    ''' first.
    ''' </summary>
    Private Sub DgvPeople_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DgvPeople.KeyPress
        Dim pressedTab As String
        pressedTab = ChrW(Keys.Tab)
        'capture the tab key with the keypress event.
        If InStr(pressedTab, CType(e.KeyChar, String)) = 1 Then
            If DgvPeople.CurrentRow.Index = DgvPeople.Rows.Count - 1 Then
                ' On wrap the first row becomes current, but only the other branch marks the new
                ' row as selected explicitly.
                DgvPeople.CurrentCell = DgvPeople.Rows(0).Cells(1)
            Else
                DgvPeople.CurrentCell = DgvPeople.Rows(DgvPeople.CurrentRow.Index + 1).Cells(1)
                DgvPeople.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs DoComboBoxPreNav first, so g_peopleIDs already holds the grid selection when each case
    ''' runs. Items ending in one star open another screen, most through AllowSingleSelection; items
    ''' ending in two stars act on this screen.
    ''' </summary>
    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged
        DoComboBoxPreNav()
        m_choice = CType(CmbboxNav.SelectedItem, String)
        Select Case m_choice
            Case "History*"
                g_navChoice = "Frm1History"
                AllowSingleSelection(g_navChoice)
            Case "Volunteer*"
                g_message = String.Empty
                Me.lblMessage.Text = String.Empty
                ' Volunteer counts whole selected rows itself instead of using
                ' AllowSingleSelection and, like BtnEdit_Click, reloads the PCO globals when the
                ' person changes before opening Frm1Volunteer.
                Select Case DgvPeople.SelectedRows.Count
                    Case 0
                        Me.lblMessage.Text = "Please select a PCO"
                    Case 1
                        g_peopleIDs.Clear()
                        g_peopleNames.Clear()
                        For i = 0 To DgvPeople.Rows.Count - 1
                            If DgvPeople.Rows(i).Selected Then
                                g_peopleIDs.Add(CType(DgvPeople(0, i).Value, String))
                                g_peopleNames.Add(CType(DgvPeople(1, i).Value, String))
                                Exit For
                            End If
                        Next
                        ' The string ID is compared with the Long g_personID. Only when a
                        ' different person is selected are the PCO globals reloaded and g_personID
                        ' updated.
                        If g_peopleIDs(0) <> g_personID Then
                            peopleDB.SetPCOGlobals()
                            g_personID = CType(g_peopleIDs(0), Long)
                        End If
                        g_requestingForm = Me.Name
                        g_navChoice = "Frm1Volunteer"
                        forwardNav(g_navChoice)
                    Case Else
                        Me.lblMessage.Text = "You may select only one PCO"
                End Select
            Case "Donate*"
                g_navChoice = "Frm1PCODonations"
                AllowSingleSelection(g_navChoice)
            Case "Connect to Event*"
                ' The initial True is always replaced by the check's result.
                Dim eventsExist As Boolean = True
                eventsExist = CheckForEvents()
                If eventsExist = False Then
                    Me.lblMessage.Text = "No events exist. Create an event first"
                Else
                    g_navChoice = "Frm1EventConnection"
                    AllowSingleSelection(g_navChoice)
                End If
            Case "Membership*"
                Dim membershipTypesExist As Boolean = True
                membershipTypesExist = CheckForMembershipTypes()
                If membershipTypesExist = False Then
                    Me.lblMessage.Text = "No membership types exist"
                Else
                    g_navChoice = "Frm1PCOMemberships"
                    AllowSingleSelection(g_navChoice)
                End If
            ' An empty item does nothing beyond the reset in DoComboBoxPreNav. No selection at all
            ' lands here too, since a Nothing string compares equal to an empty string in this
            ' Select Case.
            Case ""
            Case "Adopt an Animal*"
                g_navChoice = "Frm1Adoption"
                AllowSingleSelection(g_navChoice)
            Case "Surrender an Animal*"
                g_navChoice = "Frm1Surrender"
                AllowSingleSelection(g_navChoice)
            Case "Foster an Animal*"
                g_navChoice = "Frm1Foster"
                AllowSingleSelection(g_navChoice)
            Case "Adoption Return*"
                ' Both return items open Frm1Return and differ only in the g_typeOfReturn value
                ' set before navigating.
                g_typeOfReturn = "Adoption Return"
                g_navChoice = "Frm1Return"
                AllowSingleSelection(g_navChoice)
            Case "Foster Return*"
                g_typeOfReturn = "Foster Return"
                g_navChoice = "Frm1Return"
                AllowSingleSelection(g_navChoice)
            Case "Spay/Neuter Voucher*"
                g_navChoice = "Frm1Voucher"
                AllowSingleSelection(g_navChoice)
            ' After confirmation, puts each selected ID on the mail list and stops at the first
            ' failure. Rows updated before a failure stay changed, and in that case the grid is
            ' not refreshed.
            Case "Add to Mail List**"
                Me.lblMessage.Text = String.Empty
                g_message = String.Empty
                g_recordID = 0
                PopulatePeopleIds()
                g_rowNumbers.Clear()
                If g_peopleIDs.Count > 0 Then
                    Dim dialSettings As DialogResult = MessageBox.Show("Put the selected PCOs on the mail list?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Select Case dialSettings
                        Case DialogResult.OK
                            For i = 0 To g_peopleIDs.Count - 1
                                Dim success As Boolean = peopleDB.PutOnMailList(CType(g_peopleIDs(i), Integer))
                                If Not success Then
                                    MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                                    Exit Sub
                                End If
                            Next
                            ' The refresh reloads the checkboxes, and SelectRows reselects the
                            ' same rows because g_peopleIDs still holds their IDs.
                            GetThePeopleList()

                            Me.lblMessage.Text = "PCO(s) added to mail list"
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                Else
                    Me.lblMessage.Text = "Please select one or more PCOs"
                End If
            Case "Remove from Mail List**"
                Me.lblMessage.Text = String.Empty
                g_message = String.Empty
                g_recordID = 0
                PopulatePeopleIds()
                g_rowNumbers.Clear()
                ' Unlike the add case, an empty selection is caught here before the ID list is
                ' checked.
                If DgvPeople.SelectedRows.Count = 0 Then
                    Me.lblMessage.Text = "Please select one or more PCOs"
                    Exit Sub
                End If
                If g_peopleIDs.Count > 0 Then
                    Dim success As Boolean = True
                    Dim dialSettings As DialogResult = MessageBox.Show("Remove the selected PCOs from the mail list?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Select Case dialSettings
                        Case DialogResult.OK
                            Dim listOfPeople As String = String.Empty
                            For i = 0 To g_peopleIDs.Count - 1
                                ' Same loop as the add case: the first failure stops the rest and
                                ' skips the refresh.
                                success = peopleDB.RemoveFromMailList(listOfPeople, CType(g_peopleIDs(i), Integer))
                                If Not success Then
                                    MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                                    Exit Sub
                                End If
                            Next
                            GetThePeopleList()

                            Me.lblMessage.Text = "PCO(s) removed from mail list"

                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                End If

            ' Same clipboard copy as CopySelection_Click.
            Case "Copy Selection**"
                Me.lblMessage.Text = String.Empty
                g_message = String.Empty
                If DgvPeople.SelectedCells.Count > 0 Then
                    Try
                        If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                            Clipboard.SetDataObject(DgvPeople.GetClipboardContent())
                            Me.lblMessage.Text = "Selection Copied"
                        End If
                    Catch ex As System.Runtime.InteropServices.ExternalException
                        Me.lblMessage.Text = "The Clipboard could not be accessed. Please try again."
                    End Try
                Else
                    Me.lblMessage.Text = "You must select some content"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Gates navigation on exactly one selected PCO in g_peopleIDs, which DoComboBoxPreNav filled.
    ''' The parameter shares its name with the global g_navChoice and hides it inside this method.
    ''' </summary>
    Private Sub AllowSingleSelection(g_navChoice As Object)
        Dim SelectionCount As Integer = g_peopleIDs.Count
        Select Case SelectionCount
            Case 0
                Me.lblMessage.Text = "Please select a PCO"
            Case 1
                ' Every single-selection target opens in "addNew" mode.
                g_mode = "addNew"
                forwardNav(g_navChoice)
            Case Is > 1
                Me.lblMessage.Text = "Please select only one PCO"
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Opens Frm1Person in "edit" mode for exactly one selected row; zero or several rows only set
    ''' a message.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        Me.lblMessage.Text = String.Empty
        Select Case DgvPeople.SelectedRows.Count
            Case 0
                Me.lblMessage.Text = "Please select a PCO"
            Case 1
                g_peopleIDs.Clear()
                g_peopleNames.Clear()
                For i = 0 To DgvPeople.Rows.Count - 1
                    If DgvPeople.Rows(i).Selected Then
                        g_peopleIDs.Add(CType(DgvPeople(0, i).Value, String))
                        g_peopleNames.Add(CType(DgvPeople(1, i).Value, String))
                        Exit For
                    End If
                Next
                ' Reloads the PCO globals only when the chosen ID differs from g_personID, so
                ' editing the same person again skips the reload.
                If g_peopleIDs(0) <> g_personID Then
                    peopleDB.SetPCOGlobals()
                    g_personID = CType(g_peopleIDs(0), Long)
                End If
                g_requestingForm = Me.Name
                g_peopleMode = "edit"
                g_navChoice = "Frm1Person"
                forwardNav(g_navChoice)
            Case Else
                Me.lblMessage.Text = "You may select only one PCO"
        End Select
    End Sub

    ''' <summary>
    ''' Deletes one selected PCO. It does so directly after confirmation or, when related records
    ''' exist, through Frm1DeletePerson. PopulatePeopleIds runs first because it also sets
    ''' g_firstName and g_lastName for the confirmation text.
    ''' </summary>
    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_message = String.Empty
        Me.lblMessage.Text = String.Empty
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If g_peopleIDs.Count = 0 Then
            Me.lblMessage.Text = "Please select a PCO"
        Else
            If g_peopleIDs.Count = 1 Then
                peopleDB.SetPCOGlobals()
                ' The branch below decides on g_associatedRecordsExist after this check runs.
                checkForAssociatedPeopleRecords()
                g_requestingForm = Me.Name
            ElseIf g_peopleIDs.Count > 1 Then
                Me.lblMessage.Text = "You may select only one PCO"
                Exit Sub
            End If

            If Not g_associatedRecordsExist Then
                ' The prompt shows the person's first and last name on a second line under
                ' "Confirm Deletion of".
                Dim deleteAnswer As DialogResult = MessageBox.Show("Confirm Deletion of" & ControlChars.NewLine & g_firstName & " " & g_lastName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Select Case deleteAnswer
                    Case DialogResult.OK
                        peopleDB.DeletePerson()
                        ' This message survives the reload below: the reopened form shows it in
                        ' lblMessage during load.
                        g_message = g_firstName & " " & g_lastName & " Deleted"

                        g_rowNumbers.Clear()
                        g_peopleIDs.Clear()

                        ' The form closes and a fresh Frm1People is opened, so the list is rebuilt
                        ' without the deleted record.
                        Me.Close()
                        g_navChoice = "Frm1People"
                        forwardNav(g_navChoice)
                    Case DialogResult.No
                        g_message = String.Empty
                    Case DialogResult.Cancel
                End Select
            Else
                g_message = String.Empty
                Me.lblMessage.Text = String.Empty
                g_requestingForm = Me.Name
                g_navChoice = "Frm1DeletePerson"
                forwardNav(g_navChoice)
            End If
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes this form after clearing the shared state, without calling forwardNav.
    ''' </summary>
    Private Sub HomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HomeToolStripMenuItem.Click
        PreNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike most menu items, this one also closes the current form after navigating.
    ''' </summary>
    Private Sub AnimalsToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AnimalsToolStripMenuItem.Click
        PreNav()
        g_requestingForm = "Frm1People"
        g_navChoice = "Frm1Animals"
        forwardNav(g_navChoice)
        Me.Close()
    End Sub

    Private Sub PeopleCompaniesOrganizationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PeopleCompaniesOrganizationsToolStripMenuItem.Click

    End Sub


    ''' <summary>
    ''' g_mode must be set after PreNav, which blanks it.
    ''' </summary>
    Private Sub DonationsToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DonationsToolStripMenuItem2.Click
        PreNav()
        g_mode = "addNew"
        g_navChoice = "Frm1Donations"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Resets both event IDs so Frm1Events opens without a carried-over event.
    ''' </summary>
    Private Sub EventsToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles EventsToolStripMenuItem.Click
        PreNav()
        g_previousEventID = 0
        g_eventID = 0
        g_navChoice = "Frm1Events"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VolunteersToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VolunteersToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1Volunteers"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' The membership-type check runs before PreNav. When none exist, the shared state is left
    ''' untouched and this form stays open with a message.
    ''' </summary>
    Private Sub MembershipsToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MembershipsToolStripMenuItem2.Click
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty
        Dim membershipTypesExist As Boolean = True
        membershipTypesExist = CheckForMembershipTypes()
        If membershipTypesExist = False Then
            Me.lblMessage.Text = "No membership types exist"
        Else
            PreNav()
            g_mode = "addNew"
            g_navChoice = "Frm1Memberships"
            forwardNav(g_navChoice)
        End If
    End Sub

    ''' <summary>
    ''' g_groupStatusControl is set after PreNav; the Mail Lists item below opens the same form with
    ''' the same flag.
    ''' </summary>
    Private Sub GroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupsToolStripMenuItem.Click
        PreNav()
        g_groupStatusControl = True
        g_navChoice = "Frm1Groups"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VaccinationsAndProceduresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VaccinationsAndProceduresToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1ReminderList"
        forwardNav(g_navChoice)
    End Sub

    Private Sub MedsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MedsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MedReminders"
        forwardNav(g_navChoice)
    End Sub

    Private Sub ThankYousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThankYousToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1ThankYous"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalTypesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalTypesToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1AnimalTypes"
        forwardNav(g_navChoice)
    End Sub

    Private Sub OrganizationInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrganizationInfoToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1RescueInfo"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalSpeciesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalSpeciesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1AnimalSpecies"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AcquisitionWaysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcquisitionWaysToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1AcquisitionWays"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalBehaviorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalBehaviorsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Behaviors"
        forwardNav(g_navChoice)
    End Sub

    Private Sub HealthProceduresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HealthProceduresToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1HealthProcedures"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AutoCompletesCitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoCompletesCitiesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1AutoCompletes"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VaccinationTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VaccinationTypesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VaccinationTypes"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VeterinariansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VeterinariansToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1ClinicsVets"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VaccinesInInventoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VaccinesInInventoryToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Vaccines"
        forwardNav(g_navChoice)
    End Sub

    Private Sub MedicinesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MedicinesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Medicines"
        forwardNav(g_navChoice)
    End Sub

    Private Sub MembershipTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembershipTypesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MembershipTypes"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VolunteerActivitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolunteerActivitiesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VolunteerActivities"
        forwardNav(g_navChoice)
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Preferences"
        forwardNav(g_navChoice)
    End Sub


    Private Sub UsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Users"
        forwardNav(g_navChoice)
    End Sub

    Private Sub ChangeYourPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeYourPasswordToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1PasswordChange"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BackupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1Backups"
        forwardNav(g_navChoice)
    End Sub

    Private Sub CheckForLatestReleaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForLatestReleaseToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1LatestRelease"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' The user guide opens in the browser after the state reset, and this form stays open.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideToolStripMenuItem.Click
        PreNav()
        Try
            System.Diagnostics.Process.Start("https://www.shelter-docs.example/User-Guide-V2/index.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub AnimalsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1AnimalSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalMilestonesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalMilestonesToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MilestoneSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalHealthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalHealthToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1HealthSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub PCOsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PCOsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1PeopleSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub EventPersonnelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventPersonnelToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1EventPersonnelSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub MembershipsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembershipsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1MembershipSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub DonationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DonationsToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1DonationSearch"
        forwardNav(g_navChoice)
    End Sub

    Private Sub GroupMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupMembersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1GroupMembersSearch"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Only a Nothing result opens the explainer window, shown alongside this form. Any returned
    ''' dataset, even an empty one, goes on to the voucher search.
    ''' </summary>
    Private Sub SpayNeuterVouchersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpayNeuterVouchersToolStripMenuItem.Click
        PreNav()
        Dim ds As DataSet
        ds = voucherDB.GetAllVouchers("dtVouchers")
        If ds Is Nothing Then
            Dim frm As New Frm1VoucherExplainer
            frm.Show()
            Exit Sub
        Else
            g_navChoice = "Frm1VoucherSearch"
            forwardNav(g_navChoice)

        End If
    End Sub

    Private Sub AnimalMilestonesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalMilestonesToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1MilestoneQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub CurrentFostersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CurrentFostersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1CurrentFostersQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub DonationsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DonationsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1DonationQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub MembershipsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MembershipsToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1MembershipQuery"
        forwardNav(g_navChoice)
    End Sub

    Private Sub EventPersonnelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EventPersonnelToolStripMenuItem1.Click
        PreNav()
        g_navChoice = "Frm1EventQuery"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Same check as the voucher search item, leading to the voucher query instead.
    ''' </summary>
    Private Sub SpayNeuterVouchersToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SpayNeuterVouchersToolStripMenuItem1.Click
        PreNav()
        Dim ds As DataSet
        ds = voucherDB.GetAllVouchers("dtVouchers")
        If ds Is Nothing Then
            Dim frm As New Frm1VoucherExplainer
            frm.Show()
            Exit Sub
        Else
            g_navChoice = "Frm1VoucherQuery"
            forwardNav(g_navChoice)
        End If
    End Sub

    Private Sub MailListsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailListsToolStripMenuItem.Click
        PreNav()
        g_groupStatusControl = True
        g_navChoice = "Frm1Groups"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' The animal and health report items share Frm1AnimalSelection and differ only in
    ''' g_animalReport.
    ''' </summary>
    Private Sub AnimalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnimalToolStripMenuItem.Click
        PreNav()
        g_animalReport = "Animal"
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)
    End Sub

    Private Sub AnimalHealthToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnimalHealthToolStripMenuItem1.Click
        PreNav()
        g_animalReport = "Health"
        g_navChoice = "Frm1AnimalSelection"
        forwardNav(g_navChoice)
    End Sub

    Private Sub TodaysMedsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodaysMedsToolStripMenuItem.Click
        PreNav()
        g_animalReport = "Health"
        ' Today.Date gives today's date at midnight, used as the day of the meds report.
        g_dateForTodaysMeds = Today.Date
        g_navChoice = "Frm1MedRemindersReport"
        forwardNav(g_navChoice)
    End Sub

    Private Sub VolunteersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolunteersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1VolunteerReport"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Prepares the shared state for the action combo and attachments icon. Unlike PreNav, it
    ''' refills g_peopleIDs from the current grid selection instead of clearing it, and sets
    ''' "addNew" mode. The PCO globals are loaded only when exactly one row is selected.
    ''' </summary>
    Private Sub DoComboBoxPreNav()
        g_requestingForm = Me.Name
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty
        g_pcoIdentification = String.Empty
        g_pcoPhoto = Nothing
        g_mode = "addNew"
        g_animalIDs.Clear()
        g_animalID = 0
        PopulatePeopleIds()
        If g_peopleIDs.Count = 1 Then
            peopleDB.SetPCOGlobals()
        End If
        ' Zeroes g_recordID, replacing any ID the thumbnail click stored.
        g_recordID = 0
    End Sub

    ''' <summary>
    ''' Clears every shared selection, ID, mode, photo and message before a menu jump, so the next
    ''' screen starts with no carried-over record. Only g_requestingForm is given a value, this
    ''' form's name, so any global a target needs must be set after this call.
    ''' </summary>
    Private Sub PreNav()
        g_message = String.Empty
        g_objectIdentification = String.Empty
        g_pcoIdentification = String.Empty
        g_animalIdentification = String.Empty
        g_pcoPhoto = Nothing
        g_animalPhoto = Nothing
        g_photo = Nothing
        Me.lblMessage.Text = String.Empty
        g_recordIDs.Clear()
        g_recordID = 0
        g_animalID = 0
        g_personID = 0
        g_groupID = 0
        g_animalIDs.Clear()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_mode = String.Empty
        g_animalMode = String.Empty
        g_peopleMode = String.Empty
        g_requestingForm = Me.Name
    End Sub

#End Region

    ''' <summary>
    ''' The attachments icon follows the same path as a single-star combo item: the selection is
    ''' captured, then exactly one PCO is required.
    ''' </summary>
    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        DoComboBoxPreNav()
        g_navChoice = "Frm1Attachments"
        AllowSingleSelection(g_navChoice)
    End Sub

    Private Sub SpayNeutersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpayNeutersToolStripMenuItem.Click
        PreNav()
        g_navChoice = "Frm1SpayNeuterReminders"
        forwardNav(g_navChoice)
    End Sub
End Class
