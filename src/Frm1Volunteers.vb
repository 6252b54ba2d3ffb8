' Lists volunteers in a grid, showing either the active or the inactive set, and passes the user's
' selection to other forms through shared global state. Loading and toggling both call GetInfo,
' which reloads the data set from volunteerDB and, when rows come back, calls Fillgrid to rebuild
' the columns, bind the table and scroll to the g_recordID row. The load handler then reselects
' rows whose IDs are in g_peopleIDs, so a selection carried in from another form is restored.
' Before navigating, PopulatePeopleIds rewrites g_peopleIDs and g_peopleNames from the selected
' rows, and the edit, history and attachments paths go on only when exactly one row is selected.
' Typing in the last-name box filters the bound table through CommonHelper.gridFilter.
Imports System.Runtime.InteropServices


Public Class Frm1Volunteers
    ''' <summary>
    ''' Replaced on every GetInfo call; the grid binds to its "dtVolunteer" table, and the last-name
    ''' filter reads that same table.
    ''' </summary>
    Private dsVolunteers As New DataSet
    ''' <summary>
    ''' Chooses which set GetVolunteers returns. It starts True, so the form opens on active
    ''' volunteers, and the toggle button flips it.
    ''' </summary>
    Private m_active As Boolean = True
    ''' <summary>
    ''' Fillgrid sets these to 1 and 2, the grid positions of the last-name and first-name columns.
    ''' </summary>
    Private m_LastNameIndex As Integer = 0
    Private m_FirstNameIndex As Integer = 0
    Private m_choice As String = String.Empty
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1Volunteers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Volunteers"

            SetFormCommonCode()
            m_active = True

            GetInfo()
            Dim idx As Integer = 0
            Dim jdx As Integer = 0
            ' Fillgrid ends by clearing the selection, so this loop is what restores the incoming
            ' one. Each ID is compared with the hidden ID cell of every row; if g_peopleIDs holds
            ' two matching IDs, both rows end up selected.
            If g_peopleIDs.Count > 0 Then
                For idx = 0 To g_peopleIDs.Count - 1
                    For jdx = 0 To dgvVolunteers.RowCount - 1
                        If g_peopleIDs.Item(idx) = dgvVolunteers(0, jdx).Value Then
                            dgvVolunteers.Rows(jdx).Selected = True
                        End If
                    Next
                Next

                ' Scrolls so the first selected row, the one with the lowest index, is at the top
                ' of the view.
                For jdx = 0 To dgvVolunteers.RowCount - 1
                    If dgvVolunteers.Rows(jdx).Selected = True Then
                        dgvVolunteers.FirstDisplayedScrollingRowIndex = jdx
                        Exit For
                    End If
                Next
            End If
            ' Focus goes to the filter box so typing filters at once.
            TxtboxLastName.Select()
        Catch ex As Exception
            ' Any failure is logged with its stack trace and the user sees only a generic message;
            ' the form still opens.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Volunteers.Frm1Volunteers_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim myIconImage As Icon = New Icon(myIcon)
        Me.Icon = myIconImage

        ' Drops the first four characters of the form name for the caption, so "Frm1Volunteers"
        ' shows as "Volunteers".
        Dim tempName As String = Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & tempName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        Dim blCount As Boolean = True

        If dsVolunteers IsNot Nothing Then
            ' Clear empties the tables of the old data set, which may still be the grid's
            ' DataSource.
            dsVolunteers.Clear()
        End If

        dsVolunteers = volunteerDB.GetVolunteers("dtVolunteer", m_active)

        Dim strTitle As String = String.Empty
        If dsVolunteers IsNot Nothing Then   ' Just wrapping this so I can collapse it.
            ' When no rows come back, Fillgrid is skipped, so the grid stays bound to the old
            ' table that Clear just emptied, and the count below reads 0.
            If dsVolunteers.Tables("dtVolunteer").Rows.Count > 0 Then
                Fillgrid()
            End If
        End If

        Dim volunteerCount As Integer = dgvVolunteers.Rows.Count
        ' blCount is always True, so the second case matches the active list; for example, 12
        ' active rows give "12 Active Volunteers".
        Select Case m_active
            Case False
                strTitle = "Inactive Volunteers"
            Case blCount
                strTitle = "Active Volunteers"
        End Select
        ' FormatNumber groups digits, so 1234 shows as 1,234 under a culture that uses commas.
        lblCount.Text = FormatNumber(volunteerCount, 0, , TriState.True) & " " & strTitle
    End Sub

    Private Sub Fillgrid()
        m_LastNameIndex = 1
        m_FirstNameIndex = 2

        dgvVolunteers.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        ' Columns are rebuilt on every call. With auto-generation off, only these eight appear,
        ' each bound by DataPropertyName to a table column of that name.
        dgvVolunteers.AutoGenerateColumns = False
        dgvVolunteers.Columns.Clear()

        Dim strHeaderText() = {"ID", "Last Name", "First Name", "Phone", "Other Phone", "Email", "Mail List", "Notes"}

        Dim strDataPropertyName() = {"ID", "lastName", "firstName", "phone", "otherPhone", "email", "mailList", "notes"}

        ' The two arrays must stay aligned with each other and with this bound of 7. Index 6, the
        ' mail list, gets a check box cell and every other column gets a text cell.
        For idx As Integer = 0 To 7
            Dim tColumn As New DataGridViewColumn
            Dim tCell As New DataGridViewTextBoxCell
            Dim cCell As New DataGridViewCheckBoxCell
            Select Case True
                Case idx = 6
                    With tColumn
                        .CellTemplate = cCell
                        .DataPropertyName = strDataPropertyName(idx)
                        .HeaderText = strHeaderText(idx)
                    End With
                    dgvVolunteers.Columns.Add(tColumn)
                Case Else
                    With tColumn
                        .CellTemplate = tCell
                        .DataPropertyName = strDataPropertyName(idx)
                        .HeaderText = strHeaderText(idx)
                    End With
                    dgvVolunteers.Columns.Add(tColumn)
            End Select
        Next

        ' Hidden, but the selection and navigation code still reads the ID from Cells(0).
        dgvVolunteers.Columns(0).Visible = False        'hide Id column from view
        dgvVolunteers.Columns(1).Width = 110
        dgvVolunteers.Columns(2).Width = 110
        dgvVolunteers.Columns(3).Width = 100
        dgvVolunteers.Columns(4).Width = 100
        dgvVolunteers.Columns(5).Width = 100
        dgvVolunteers.Columns(7).Width = 310
        With dgvVolunteers
            .DataSource = dsVolunteers.Tables("dtVolunteer")
        End With

        SelectRows()

        ' Undoes the row selection SelectRows made, leaving the grid unselected but still scrolled
        ' to the g_recordID row.
        dgvVolunteers.ClearSelection()
    End Sub

    Private Sub SelectRows()
        dgvVolunteers.ClearSelection()

        ' A grid with one row selects it directly. Otherwise the first row whose ID equals
        ' g_recordID is selected and scrolled into view; a g_recordID of 0 or less selects
        ' nothing.
        Select Case True
            Case dgvVolunteers.Rows.Count = 1
                dgvVolunteers.Rows(0).Selected = True
            Case g_recordID > 0
                Dim intIdx As Integer
                ' select the proper record in the data grid
                For intIdx = 0 To dgvVolunteers.RowCount - 1
                    If g_recordID = dgvVolunteers.Rows(intIdx).Cells(0).Value Then
                        dgvVolunteers.Rows(intIdx).Selected = True
                        Exit For
                    End If
                Next
                ' Try to make the record id record visible
                For intIdx = 0 To dgvVolunteers.RowCount - 1
                    If dgvVolunteers.Rows(intIdx).Selected = True Then
                        dgvVolunteers.FirstDisplayedScrollingRowIndex = intIdx
                        Exit For
                    End If
                Next
        End Select
    End Sub

    Private Sub BtnVolunteersToggle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnVolunteersToggle.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The button text always names the set that is not on screen.
        If m_active = True Then
            m_active = False
            Me.BtnVolunteersToggle.Text = "View Active Volunteers"
        ElseIf m_active = False Then
            m_active = True
            Me.BtnVolunteersToggle.Text = "View Inactive Volunteers"
        End If

        GetInfo()

        TxtboxLastName.Focus()
    End Sub

    Private Sub TxtboxLastName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Runs on every keystroke and filters the lastName column of the bound table.
        CommonHelper.gridFilter(TxtboxLastName, "lastName", dsVolunteers, "dtVolunteer", dgvVolunteers)
    End Sub

    Private Sub PreNavigation()
        g_message = String.Empty
        PopulatePeopleIds()
    End Sub

    Private Sub PopulatePeopleIds()
        ' Both lists are rebuilt from scratch, in grid row order, from the selected rows only.
        ' Column 1 is the last name, so g_peopleNames holds last names.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        Dim idx As Integer = 0
        If dgvVolunteers.RowCount > 0 Then
            For idx = 0 To dgvVolunteers.RowCount - 1
                If dgvVolunteers.Rows(idx).Selected Then
                    g_peopleIDs.Add(CStr(dgvVolunteers.Rows(idx).Cells(0).Value))
                    g_peopleNames.Add(CStr(dgvVolunteers.Rows(idx).Cells(1).Value))
                End If
            Next
        End If
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Shared key handling gets BtnClose so it can act on it.
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Function ValidData() As Boolean
        ' There is no data so data is always valid
        Return True
    End Function

    Private Sub SetInitialValues()
        ' no data on this form

    End Sub

    Private Function CheckForFormChanges()
        ' no data to save?

        Return False
    End Function

    Private Sub CopySelection()
        If dgvVolunteers.SelectedCells.Count > 0 Then
            Dim selectedCellCount As Integer = dgvVolunteers.GetCellCount(DataGridViewElementStates.Selected)
            Try
                If selectedCellCount > 0 Then
                    ' GetClipboardContent copies the selected cells; ExternalException is raised
                    ' when the clipboard is held by another process.
                    System.Windows.Forms.Clipboard.SetDataObject(Me.dgvVolunteers.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub

    Private Sub BtnHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        PreNavigation()

        ' Only a single selected volunteer loads the shared person globals and opens the history
        ' form; zero or several only set a message.
        Select Case g_peopleIDs.Count
            Case Is = 0
                lblMessage.Text = "Please select a volunteer"
            Case Is = 1
                peopleDB.SetPCOGlobals()
                g_requestingForm = Me.Name
                g_navChoice = "Frm1History"
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "You may select only one volunteer"
            Case Else
        End Select
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://www.userguide.example/User-Guide-V2/volunteers.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub dgvVolunteers_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvVolunteers.DoubleClick
        ' Double-clicking a row behaves exactly like the Edit button.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnEdit.Click
        ' Set before the selection count is checked, so a rejected attempt still leaves g_mode as
        ' "edit".
        g_mode = "edit"
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PreNavigation()
        Select Case g_peopleIDs.Count
            Case Is = 0
                lblMessage.Text = "Please select a volunteer"
            Case Is = 1
                peopleDB.SetPCOGlobals()
                g_requestingForm = Me.Name
                g_navChoice = "Frm1Volunteer"
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "You may select only one volunteer"
            Case Else
        End Select
    End Sub

    Private Sub CmbboxNav_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbboxNav.SelectedIndexChanged
        ' Runs before the choice is read, so even Copy Selection resets the shared globals and
        ' sets g_mode to "addNew".
        DoComboBoxPreNav()

        m_choice = CmbboxNav.SelectedItem
        ' Matches on the item text, asterisks included; any other item does nothing beyond the
        ' preparation above.
        Select Case m_choice
            Case "History*"
                g_navChoice = "Frm1History"
                AllowSingleSelection(g_navChoice)
            Case "Copy Selection**"
                lblMessage.Text = String.Empty
                g_message = String.Empty
                If dgvVolunteers.SelectedCells.Count > 0 Then
                    Dim selectedCellCount As Integer = dgvVolunteers.GetCellCount(DataGridViewElementStates.Selected)
                    Try
                        If selectedCellCount > 0 Then
                            System.Windows.Forms.Clipboard.SetDataObject(Me.dgvVolunteers.GetClipboardContent())
                            lblMessage.Text = "Selection Copied"
                        End If
                    Catch ex As ExternalException
                        lblMessage.Text = "The Clipboard could not be accessed. Please try again."
                    End Try
                Else
                    lblMessage.Text = "You must select some content"
                End If
        End Select
    End Sub

    Private Sub DoComboBoxPreNav()
        g_requestingForm = Me.Name
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Clears the person identification and photo before SetPCOGlobals may reload them for a
        ' single selection.
        g_pcoIdentification = String.Empty
        g_pcoPhoto = Nothing
        g_mode = "addNew"
        PopulatePeopleIds()
        If g_peopleIDs.Count = 1 Then
            peopleDB.SetPCOGlobals()
        End If
        ' Reset so that on return SelectRows does not scroll back to an earlier record.
        g_recordID = 0
    End Sub

    ''' <summary>
    ''' The parameter shares its name with the global, so inside this method g_navChoice means the
    ''' argument passed in.
    ''' </summary>
    Private Sub AllowSingleSelection(ByVal g_navChoice)
        Select Case g_peopleIDs.Count
            Case Is = 0
                lblMessage.Text = "Please select a PCO"
            Case Is = 1
                g_mode = "addNew"
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "Please select only one PCO"
            Case Else
        End Select
    End Sub

    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        PreNavigation()
        Select Case g_peopleIDs.Count
            Case Is = 0
                lblMessage.Text = "Please select a volunteer"
            Case Is = 1
                ' Loads the shared person globals for the one selected volunteer before the
                ' attachments form opens.
                peopleDB.SetPCOGlobals()
                g_requestingForm = Me.Name
                g_navChoice = "Frm1Attachments"
                forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "You may select only one volunteer"
            Case Else
        End Select
    End Sub


End Class
