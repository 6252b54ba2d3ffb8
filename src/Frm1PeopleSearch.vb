' Provides a searchable grid of people, companies and organizations that hands the chosen record
' to other forms through shared globals. On load, the form pulls the list from peopleDB into a
' DataSet, binds it to the grid and re-selects any rows whose IDs are already in g_peopleIDs. Each
' keystroke in the search boxes rebuilds a RowFilter on the table's default view, so the grid
' narrows without another database call. The Edit and History buttons put the selected ID and the
' requesting form's name into globals, then call navigation.forwardNav.
Imports System.Runtime.InteropServices

Public Class Frm1PeopleSearch

#Region "Declarations"
    ''' <summary>
    ''' Holds the table "dtPeople" that the grid binds to; GetThePeopleList replaces it and the
    ''' text-box filter reads it.
    ''' </summary>
    Dim dsPeople As New DataSet
    ''' <summary>
    ''' Takes a copy of g_requestingForm at load time, so later changes to the global do not affect
    ''' it.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
#End Region

#Region "Form Methods"
    Private Sub Frm1PeopleSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Search People, Companies, and Organizations"
            SetFormCommonCode()

            GetThePeopleList()

            TxtboxLastName.Select()
            Me.BtnClose.Focus()
            ' With BtnClose as AcceptButton, pressing Enter on the form closes it.
            Me.AcceptButton = Me.BtnClose

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1PeopleSearch.Frm1PeopleSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        Me.lblMessage.Text = g_message
        Dim ic As New Icon(myIcon)
        Me.Icon = ic
        ' Drops the first four characters of the form's name for the caption, so
        ' "Frm1PeopleSearch" becomes "PeopleSearch"; a name shorter than four characters would
        ' throw here.
        Dim frmName = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

#End Region

#Region "Private Methods"
    Private Sub DgvPeople_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DgvPeople.KeyPress
        Dim tabtext As String = vbTab
        ' InStr returns 1 only when the typed character is the tab character, so only Tab moves
        ' the row.
        If InStr(tabtext, e.KeyChar) = 1 Then
            ' On the last row, Tab wraps to the first row; cell 1 is used because column 0 holds
            ' the ID, which Fillgrid hides.
            If DgvPeople.CurrentRow.Index = DgvPeople.Rows.Count - 1 Then
                DgvPeople.CurrentCell = DgvPeople.Rows(0).Cells(1)
            Else
                DgvPeople.CurrentCell = DgvPeople.Rows(DgvPeople.CurrentRow.Index + 1).Cells(1)
                DgvPeople.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fillgrid runs only when the query returns at least one row, so an empty result leaves the
    ''' grid unbound.
    ''' </summary>
    Private Sub GetThePeopleList()
        If dsPeople IsNot Nothing Then
            dsPeople.Clear()
        End If
        dsPeople = peopleDB.GetPeople("dtPeople")
        If dsPeople IsNot Nothing AndAlso dsPeople.Tables("dtPeople").Rows.Count > 0 Then
            Fillgrid()
        End If
    End Sub

    Private Sub Fillgrid()
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        ' Binding the table makes the grid generate one column per data column; the With blocks
        ' below look those columns up by their data names.
        DgvPeople.DataSource = dsPeople.Tables("dtPeople")

        With DgvPeople.Columns("ID")
            .Visible = False
        End With

        With DgvPeople.Columns("lastName")
            .Width = 100
            .HeaderText = "Last Name"
            .Visible = True
        End With

        With DgvPeople.Columns("firstName")
            .Width = 100
            .HeaderText = "First Name"
        End With

        With DgvPeople.Columns("street")
            .Width = 75
            .HeaderText = "Street"
        End With

        With DgvPeople.Columns("street2")
            .Width = 75
            .HeaderText = "Street2"
        End With

        With DgvPeople.Columns("city")
            .Width = 75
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

        With DgvPeople.Columns("phone")
            .Width = 70
            .HeaderText = "Phone"
        End With

        With DgvPeople.Columns("email")
            .Width = 75
            .HeaderText = "Email"
        End With

        ' Adds a checkbox column bound to the same mailList field, then hides the generated
        ' mailList column, so the grid shows the value as a checkbox; added columns go after the
        ' generated ones.
        Dim chk = DirectCast(New DataGridViewCheckBoxColumn, DataGridViewCheckBoxColumn)
        chk.DataPropertyName = "mailList"
        DgvPeople.Columns.Add(chk)
        chk.HeaderText = "Mail List"
        chk.Name = "chk"
        chk.Width = 60

        With DgvPeople.Columns("mailList")
            .Visible = False
            .Width = 60
            .HeaderText = "Mail List"
        End With

        ' Notes gets the same treatment: a second, visible text column bound to "notes" with a
        ' fixed width, and the generated one is hidden.
        Dim txt As DataGridViewTextBoxColumn = DirectCast(New DataGridViewTextBoxColumn, DataGridViewTextBoxColumn)
        txt.DataPropertyName = "notes"
        DgvPeople.Columns.Add(txt)
        txt.HeaderText = "Notes"
        txt.Name = "notesColumn"
        txt.Width = 200

        With DgvPeople.Columns("notes")
            .Visible = False
            .Width = 200
            .HeaderText = "Notes"
        End With

        SelectRows()
    End Sub

    ''' <summary>
    ''' Compares every stored ID against column 0 of every row, so the work grows with IDs times
    ''' rows. Every matching row is selected, then the grid scrolls so the first selected row is the
    ''' top visible row.
    ''' </summary>
    Private Sub SelectRows()
        'Using IDs on Session global, select rows
        DgvPeople.ClearSelection()
        If g_peopleIDs.Count > 0 Then
            For i As Integer = 0 To g_peopleIDs.Count - 1
                Dim p = DgvPeople.RowCount - 1
                For ii As Integer = 0 To p
                    If g_peopleIDs(i) = DgvPeople.Rows(ii).Cells(0).Value Then
                        DgvPeople.Rows(ii).Selected = True
                    End If
                Next
            Next

            For iii As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(iii).Selected Then
                    DgvPeople.FirstDisplayedScrollingRowIndex = iii
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every search box shares this handler, so each edit rebuilds the whole filter from all nine
    ''' boxes.
    ''' </summary>
    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged, TxtboxFirstName.TextChanged, TxtboxStreet.TextChanged, TxtboxStreet2.TextChanged, TxtboxCity.TextChanged, TxtboxState.TextChanged, TxtboxZip.TextChanged, TxtboxEmail.TextChanged, TxtboxNotes.TextChanged
        Dim lname As String = EscapeLikeValue(Me.TxtboxLastName.Text)
        Dim fname As String = EscapeLikeValue(Me.TxtboxFirstName.Text)
        Dim street As String = EscapeLikeValue(Me.TxtboxStreet.Text)
        Dim street2 As String = EscapeLikeValue(Me.TxtboxStreet2.Text)
        Dim city As String = EscapeLikeValue(Me.TxtboxCity.Text)
        Dim state As String = EscapeLikeValue(Me.TxtboxState.Text)
        Dim zip As String = EscapeLikeValue(Me.TxtboxZip.Text)
        Dim email As String = EscapeLikeValue(Me.TxtboxEmail.Text)
        Dim notes As String = EscapeLikeValue(Me.TxtboxNotes.Text)
        ' Most fields match on a prefix, while street, street2 and notes match anywhere in the
        ' text. Typing "Sm" in last name and "Main" in street gives "lastName LIKE 'Sm*'" and
        ' "street LIKE '%Main%'", with '*' patterns for the empty boxes. Phone is not part of the
        ' filter.
        Dim filter As String = String.Format(
            "lastName LIKE '{0}*' AND " &
            "firstName LIKE '{1}*' AND " &
            "street LIKE '%{2}%' AND " &
            "street2 LIKE '%{3}%' AND " &
            "city LIKE '{4}*' AND " &
            "state LIKE '{5}*' AND " &
            "zip LIKE '{6}*' AND " &
            "email LIKE '{7}*' AND  " &
            "notes LIKE '%{8}%'", lname, fname, street, street2, city, state, zip, email, notes)

        ' Setting RowFilter on the default view changes the rows the bound grid shows; the DataSet
        ' itself stays the same.
        dsPeople.Tables("dtPeople").DefaultView.RowFilter = filter
    End Sub

    ''' <summary>
    ''' Clears both global lists and adds the ID from column 0 and the value of column 1 for the
    ''' first selected row only, so each list ends up with at most one entry.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        CopySelection()
    End Sub

    Private Sub CopySelection()
        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' GetClipboardContent copies the selected cells in the grid's clipboard
                    ' format. ExternalException is caught because another program can hold the
                    ' clipboard open.
                    System.Windows.Forms.Clipboard.SetDataObject(DgvPeople.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim c As Button = Me.BtnClose
        ' Passes BtnClose as the button for the shared key-handling helper; all the other button
        ' slots are Nothing.
        CommonHelper.frmKeyDown(e, Me, c, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        Return True
    End Function

    Private Sub SetInitialValues()

    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub


    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
        setMessages()
        lblMessage.Text = "Deletion not allowed from this screen"
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            Me.lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Opens the user-guide page with the system's default handler; any failure only shows
            ' a message box.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/searching_pcos.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' A double-click on the grid goes through the same checks and navigation as the Edit
        ' button.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub setMessages()
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        setMessages()
        ' Edit goes on only when exactly one row is selected; zero or several rows set a message
        ' and stop.
        Select Case DgvPeople.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a PCO"
                Exit Sub
            Case Is = 1
                'do nothing
            Case Else
                lblMessage.Text = "You may select only one PCO"
                Exit Sub
        End Select

        g_peopleIDs.Clear()
        For i As Integer = 0 To DgvPeople.Rows.Count - 1
            If DgvPeople.Rows(i).Selected Then
                g_peopleIDs.Add(DgvPeople(0, i).Value)
                Exit For
            End If
        Next

        ' peopleDB.SetPCOGlobals is called only when the chosen ID differs from g_personID, and
        ' before g_personID is updated.
        If g_peopleIDs(0) <> g_personID Then
            peopleDB.SetPCOGlobals()
            g_personID = g_peopleIDs(0)
        End If

        ' The next form reads these globals, so they must be set before forwardNav is called.
        g_requestingForm = Me.Name
        g_peopleMode = "edit"
        g_navChoice = "Frm1Person"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        setMessages()
        ' Gets the selected ID through PopulatePeopleIds, which also fills g_peopleNames;
        ' g_rowNumbers is cleared as well before going to the history form.
        PopulatePeopleIds()
        g_rowNumbers.Clear()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        ElseIf g_peopleIDs.Count > 1 Then
            lblMessage.Text = "Please select only one PCO"
            Exit Sub
        End If

        ' History opens the record in view mode and always calls SetPCOGlobals, unlike Edit, which
        ' calls it only when the ID changes.
        g_peopleMode = "view"

        peopleDB.SetPCOGlobals()

        g_requestingForm = Me.Name
        g_navChoice = "Frm1History"
        navigation.forwardNav(g_navChoice)
    End Sub

#End Region


End Class
