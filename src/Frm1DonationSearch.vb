''' <summary>
''' Lists donations in a grid so the user can narrow them by name, notes and donation type, then
''' open one to edit or view its history. GetInfo loads the dataset and Fillgrid rebuilds the
''' columns and binds them. The check box handlers reload the dataset from donationsDB and then
''' re-apply the text filter. Before navigating away, Edit and History save the filter inputs in
''' cDonationSearchScreenVariables and the chosen record in g_recordID. When the form loads again
''' with that state active, it restores the inputs and SelectRows scrolls back to the saved record.
''' </summary>
Public Class Frm1DonationSearch
    ''' <summary>
    ''' Holds the table "dtDonations" that the grid is bound to. It is replaced whenever a check box
    ''' changes, so the text filter must be applied again to each new table.
    ''' </summary>
    Private dsDonations As New DataSet
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1DonationSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Search Donations"

            SetFormCommonCode()

            GetInfo()

            ' The active flag is cleared before the controls are restored, so the saved state is
            ' used only once. Setting a check box to a different state fires its CheckedChanged
            ' handler and reloads the data. Setting a text box fires the filter.
            If cDonationSearchScreenVariables.active = True Then
                cDonationSearchScreenVariables.active = False

                TxtboxLastName.Text = cDonationSearchScreenVariables.lastName
                TxtboxFirstName.Text = cDonationSearchScreenVariables.firstName

                If cDonationSearchScreenVariables.electronic = True Then
                    chkboxElectronic.CheckState = CheckState.Checked
                Else
                    chkboxElectronic.CheckState = CheckState.Unchecked
                End If

                If cDonationSearchScreenVariables.inKind = True Then
                    chkboxInKind.CheckState = CheckState.Checked
                Else
                    chkboxInKind.CheckState = CheckState.Unchecked
                End If

                TxtboxNotes.Text = cDonationSearchScreenVariables.notestext

            End If

            TxtboxLastName.Select()
            BtnClose.Focus()

            ' Enter presses Close, so Enter on this form closes it unless it is handled elsewhere.
            AcceptButton = BtnClose
        Catch ex As Exception


            CommonHelper.WriteErrorLog("Error occurred:  Frm1DonationSearch.Frm1DonationSearch_Load: " + ex.Message + " : " + ex.StackTrace)


            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Width

        lblMessage.Text = g_message
        Dim myIconName As New Icon(myIcon)
        Icon = myIconName
        Dim strFormName As String = Name
        ' Drops the first four characters of the form name, so "Frm1DonationSearch" shows as
        ' "DonationSearch" in the caption.
        strFormName = strFormName.Remove(0, 4)
        Text = myAppName + " - " + myAppVersion + " - " + strFormName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag means the next time the form opens, it starts with empty inputs
        ' instead of the last search.
        cDonationSearchScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try

            lblMessage.Text = String.Empty
            g_message = String.Empty
            Process.Start("https://help.example/User-Guide-V2/searching_donations.htm")
        Catch Ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub GetInfo()
        'Get info for form controls
        dsDonations = donationsDB.GetRecordsForDonationsSearch("dtDonations")
        ' An empty or missing result leaves the grid without columns or a data source.
        If dsDonations IsNot Nothing AndAlso dsDonations.Tables("dtDonations").Rows.Count > 0 Then
            Fillgrid()
        End If
    End Sub

    Private Sub Fillgrid()

        dgvDonations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvDonations.AutoGenerateColumns = False
        ' Each check box tick fills the grid again, so the columns of the last fill go first.
        dgvDonations.Columns.Clear()
        ' The order of these two arrays must match. Edit and History read cells 0, 1 and 3 by
        ' position as ID, personID and Last Name.
        Dim ColumnHeadings() As String = {"ID", "personID", "Donation Date", "Last Name", "First Name", "Electronic", "In Kind", "Amount", "Notes"}

        Dim ColumnDataNames() As String = {"ID", "personID", "donationDate", "lastName", "firstName", "electronic",
         "inKind", "amount", "notes"}

        For i As Integer = 0 To 8
            Dim col As New DataGridViewColumn
            Dim cell As New DataGridViewTextBoxCell
            Dim chkboxCell As New DataGridViewCheckBoxCell

            ' Positions 5 and 6 are the Electronic and In Kind columns, so their values are drawn
            ' as check boxes instead of text.
            If i = 5 Or i = 6 Then
                With col
                    .CellTemplate = chkboxCell
                    .DataPropertyName = ColumnDataNames(i)
                    .HeaderText = ColumnHeadings(i)
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                With dgvDonations
                    .Columns.Add(col)
                End With
            Else
                With col
                    .CellTemplate = cell
                    .DataPropertyName = ColumnDataNames(i)
                    .HeaderText = ColumnHeadings(i)
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                With dgvDonations
                    .Columns.Add(col)
                End With
            End If

        Next

        ' The "c" format shows the amount as currency in the current culture.
        dgvDonations.Columns(7).DefaultCellStyle.Format = "c"

        ' ID and personID stay in the grid but are hidden, because the row-selection and
        ' navigation code reads them.
        dgvDonations.Columns(0).Visible = False
        dgvDonations.Columns(1).Visible = False
        dgvDonations.Columns(8).Width = 310
        dgvDonations.Columns(3).Width = 110
        dgvDonations.Columns(4).Width = 110

        dgvDonations.Columns(5).Width = 55
        dgvDonations.Columns(6).Width = 55
        dgvDonations.Columns(7).Width = 50


        With dgvDonations
            ' Binding to the table makes the grid show its DefaultView, so the RowFilter set in
            ' TextBoxes_TextChanged controls which rows appear.
            .DataSource = dsDonations.Tables("dtDonations")
        End With

        If cDonationSearchScreenVariables.active = True Then
        Else
            dgvDonations.ClearSelection()
        End If

        SelectRows()

    End Sub

    Private Sub SelectRows()
        'Select row that was chosen in previous screen
        dgvDonations.ClearSelection()

        ' now if we have selected a row from a different screen like 1PeoplePickerScreen
        ' then we want to see that row so need to select it and put it at the top of the grid rows

        ' We may have gone from searching for peoples's record, to clicking on edit, we then either
        ' add, delete or update records and we come back to this page and if we only have one record
        ' then we don't need to search for the row, we just select the one record.

        If dgvDonations.Rows.Count = 1 Then
            dgvDonations.Rows(0).Selected = True

        Else
            ' Looks for the saved record among the grid rows by the hidden ID in cell 0, then
            ' scrolls so that the selected row is the first one shown. If the ID is not among the
            ' rows, nothing is selected.
            If g_recordID > 0 Then
                For i As Integer = 0 To dgvDonations.RowCount - 1
                    If g_recordID = dgvDonations.Rows(i).Cells(0).Value Then
                        dgvDonations.Rows(i).Selected = True
                        Exit For
                    End If
                Next
                ' Need to put the row at the top of the page
                For i As Integer = 0 To dgvDonations.RowCount - 1
                    If dgvDonations.Rows(i).Selected = True Then
                        dgvDonations.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the current filter inputs so the form can rebuild the same search when the user comes
    ''' back from the edit or history screen.
    ''' </summary>
    Private Sub setDonationSearchScreenVariables()
        cDonationSearchScreenVariables.active = True
        cDonationSearchScreenVariables.lastName = TxtboxLastName.Text.Trim
        cDonationSearchScreenVariables.firstName = TxtboxFirstName.Text.Trim
        If chkboxElectronic.Checked = True Then
            cDonationSearchScreenVariables.electronic = True
        Else
            cDonationSearchScreenVariables.electronic = False
        End If
        If chkboxInKind.Checked = True Then
            cDonationSearchScreenVariables.inKind = True
        Else
            cDonationSearchScreenVariables.inKind = False
        End If
        cDonationSearchScreenVariables.notestext = TxtboxNotes.Text.Trim
    End Sub


    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        lblMessage.Text = String.Empty
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty

        If dgvDonations.SelectedCells.Count > 0 Then

            Try
                ' GetClipboardContent copies every selected cell, including cells from the hidden
                ' columns if they are selected.
                If dgvDonations.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(dgvDonations.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch externalExceptionName As Runtime.InteropServices.ExternalException
                ' Copy to clipboard failed.
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try

        Else

            lblMessage.Text = "You must select some content"

        End If

    End Sub

    Private Sub chkboxInKind_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxInKind.CheckedChanged

        ' Unchecking Electronic here fires its own handler, which loads the full list and fills
        ' the grid, only when Electronic was checked. Control then comes back here and loads the
        ' in-kind-only list.
        If chkboxInKind.Checked Then chkboxElectronic.CheckState = CheckState.Unchecked

        dsDonations.Clear()
        If chkboxInKind.Checked Then
            ' "NOT_ALL" asks for the restricted list and "ALL" asks for every donation. The
            ' meaning of the restriction is decided in donationsDB.
            dsDonations = donationsDB.GetRecordsForDonationsAsInKindCheckBox("dtDonations", "NOT_ALL")
        Else
            dsDonations = donationsDB.GetRecordsForDonationsAsInKindCheckBox("dtDonations", "ALL")
        End If
        Fillgrid()
        ' The new table has no filter yet, so the typed names and notes are applied again.
        TextBoxes_TextChanged(sender, e)

    End Sub

    Private Sub chkboxElectronic_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxElectronic.CheckedChanged

        dsDonations.Clear()

        ' This clear runs after the data set is cleared. If In Kind was checked, its handler
        ' reloads the full list before this handler loads its own list.
        If chkboxElectronic.Checked Then chkboxInKind.CheckState = CheckState.Unchecked

        If chkboxElectronic.Checked Then
            ' Display a list of donations where there is money involved.
            dsDonations = donationsDB.GetRecordsForDonationsAsElectronicCheckBox("dtDonations", "NOT_ALL")
        Else
            dsDonations = donationsDB.GetRecordsForDonationsAsElectronicCheckBox("dtDonations", "ALL")
        End If
        Fillgrid()
        TextBoxes_TextChanged(sender, e)
    End Sub


    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxFirstName.TextChanged, TxtboxLastName.TextChanged, TxtboxNotes.TextChanged

        ' Last and first name match as prefixes and notes match anywhere. For example, "Sm" in the
        ' last name box with the other boxes empty gives lastName LIKE 'Sm*' AND firstName LIKE
        ' '*' AND notes LIKE '%%'. Each typed value is passed through EscapeLikeValue before it is
        ' placed between the quotes.
        Dim expression As String = String.Format("lastName LIKE '{0}*' AND firstName LIKE '{1}*' AND notes LIKE '%{2}%'",
           EscapeLikeValue(TxtboxLastName.Text), EscapeLikeValue(TxtboxFirstName.Text), EscapeLikeValue(TxtboxNotes.Text))
        dsDonations.Tables("dtDonations").DefaultView.RowFilter = expression

    End Sub

    Private Sub dgvDonations_DoubleClick(sender As Object, e As EventArgs) Handles dgvDonations.DoubleClick
        ' A double click does the same as Edit, so it obeys the same one-row selection rules.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click

        lblMessage.Text = String.Empty
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty

        ' Full-row selection is required. Cells that are selected without their whole row count as
        ' no selection.
        If dgvDonations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a donation"
        ElseIf dgvDonations.SelectedRows.Count = 1 Then
            Dim index As Integer

            ' Finds the index of the first selected row. Because exactly one row is selected here,
            ' this is the row the user chose.
            For index = 0 To dgvDonations.RowCount - 1
                If dgvDonations.Rows(index).Selected = True Then
                    Exit For
                End If
            Next

            ' Stores the hidden donation ID so that SelectRows can find the row when the user
            ' returns, and stores the person ID for getPersonalInfo and the history screen.
            g_recordID = CLng(dgvDonations(0, index).Value)
            g_peopleIDs.Add(dgvDonations(1, index).Value)

            setDonationSearchScreenVariables()
            cPeople.getPersonalInfo()

            ' Records this form as the caller before forwardNav opens the history screen.
            g_requestingForm = Me.Name
            g_navChoice = "Frm1History"
            navigation.forwardNav(g_navChoice)
        ElseIf dgvDonations.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one donation"
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_requestingForm = Me.Name
        lblMessage.Text = String.Empty
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty

        ' This is the same one-row check as in History. Edit also passes the last name from column
        ' 3 in g_peopleNames and sets the mode to "edit" for the donation screen.
        If dgvDonations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a donation"
        ElseIf dgvDonations.SelectedRows.Count = 1 Then
            Dim index As Integer

            For index = 0 To dgvDonations.RowCount - 1
                If dgvDonations.Rows(index).Selected = True Then
                    Exit For
                End If
            Next

            g_recordID = CLng(dgvDonations(0, index).Value)
            g_peopleIDs.Add(dgvDonations(1, index).Value)
            g_peopleNames.Add(dgvDonations(3, index).Value)

            setDonationSearchScreenVariables()
            cPeople.getPersonalInfo()
            g_mode = "edit"
            g_navChoice = "Frm1Donation"
            navigation.forwardNav(g_navChoice)
        ElseIf dgvDonations.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one donation"
        End If

    End Sub
End Class
