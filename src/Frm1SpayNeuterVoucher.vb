Public Class Frm1SpayNeuterVoucher
    Private m_requestingForm As String = String.Empty
    Private dsVouchers As New DataSet
    Private m_choice As String = String.Empty


    'Load the form
    Private Sub Frm1SpayNeuterVoucher_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Form Title
            lblTitle.Text = "Managing Spay/Neuter Vouchers"

            'Call to set common controls on the form
            SetFormCommonCode()


            'Check for Radio Button select
            If g_radioButtonSelected = String.Empty Then
                ' Setting Checked raises CheckedChanged, and that handler loads the grid. If
                ' g_radioButtonSelected matches no button caption, nothing is checked and the grid
                ' stays empty.
                rbOpen.Checked = True
            Else
                For Each ctrl As Control In grpboxVouchers.Controls
                    If TypeOf (ctrl) Is RadioButton Then
                        ' This matches on the button caption, such as "Open Vouchers", which
                        ' BtnAddNew_Click saves so the same listing comes back on return.
                        If CType(ctrl, RadioButton).Text = g_radioButtonSelected Then
                            CType(ctrl, RadioButton).Checked = True
                        End If

                    End If
                Next
            End If

            'Select rows if necessary
            SelectRows()

            'set initial focus
            TxtboxLastName.Select()

        Catch ex As Exception
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub


    'Set common controls on the form
    Private Sub SetFormCommonCode()
        'Set the global form width
        g_formWidth = Me.Width

        'Form Object Identifier
        lblObjectIdentification.Text = g_objectIdentification
        ' This is captured before any action on this form overwrites g_requestingForm with its own
        ' name.
        m_requestingForm = g_requestingForm

        'Form Message
        lblMessage.Text = g_message

        'Set default selected button
        BtnClose.Select()

        'Set form and app icon
        Dim myAppIcon As New Icon(myIcon)
        Me.Icon = myAppIcon

        'Set Form Name in Title Bar
        Dim formName As String = Me.Name.Remove(0, 4)
        ' Remove(0, 4) drops the first four characters, so "Frm1SpayNeuterVoucher" shows as
        ' "SpayNeuterVoucher". A name shorter than four characters would throw.
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        'Call to set Form Title locations
        CommonControlLocationOne(lblTitle, lblMessage, Me)

        'Calls to set control attributes using Reflection
        setControlsOne(Me)
    End Sub

    'Selects rows based on transaction
    Private Sub SelectRows()

        DgvVouchers.ClearSelection()

        'Must have a record ID
        If g_recordID > 0 Then
            'Move through the DgvVouchers looking for record to select
            For i As Integer = 0 To DgvVouchers.RowCount - 1
                'Find the right record ID
                If g_recordID = DgvVouchers.Rows(i).Cells(0).Value Then
                    DgvVouchers.Rows(i).Selected = True
                    Exit For
                End If
            Next

            'Now scroll to the selected rows
            For i As Integer = 0 To DgvVouchers.RowCount - 1
                If DgvVouchers.Rows(i).Selected = True Then
                    DgvVouchers.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next

        End If
    End Sub


    'Me KeyDown
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub


    'Radio Button Changes
    Private Sub rbOpen_CheckedChanged(sender As Object, e As EventArgs) Handles rbOpen.CheckedChanged
        If rbOpen.Checked Then
            newStatusListing()
            ' Clearing the text raises TextChanged only if the text was not already empty. That
            ' reruns the filter and the highlighting.
            TxtboxLastName.Text = String.Empty

            ' Here the count is taken after the text box is cleared; the Closed and All handlers
            ' take it before.
            lblCount.Text = DgvVouchers.Rows.Count & " Open Vouchers"
        End If
    End Sub
    Private Sub rbClosed_CheckedChanged(sender As Object, e As EventArgs) Handles rbClosed.CheckedChanged
        If rbClosed.Checked Then
            newStatusListing()
            lblCount.Text = DgvVouchers.Rows.Count & " Closed Vouchers"
            TxtboxLastName.Text = String.Empty
            lblMessage.Text = String.Empty
        End If
    End Sub
    Private Sub rbAll_CheckedChanged(sender As Object, e As EventArgs) Handles rbAll.CheckedChanged
        If rbAll.Checked Then
            newStatusListing()
            lblCount.Text = DgvVouchers.Rows.Count & " Total Vouchers"
            TxtboxLastName.Text = String.Empty
            lblMessage.Text = String.Empty
        End If
    End Sub


    'This sub gets and grids the records according to the type of voucher
    Private Sub newStatusListing()
        getVouchers()
        ' Selection is cleared so no row counts as chosen until the user picks one. Edit, Delete
        ' and the actions all test the selection.
        DgvVouchers.ClearSelection()
        ' A lone row is selected so the actions work on it without a click.
        If DgvVouchers.Rows.Count = 1 Then
            DgvVouchers.Rows(0).Selected = True
        End If
        TxtboxLastName.Focus()
    End Sub


    'Get the vouchers
    Private Sub getVouchers()
        ' Clearing empties the table the grid is still bound to. When the new query returns no
        ' rows, Fillgrid is skipped and the grid shows nothing instead of the previous listing.
        dsVouchers.Clear()
        Dim choice As String = String.Empty
        If rbOpen.Checked Then
            choice = "Open"
        Else
            If rbClosed.Checked Then
                choice = "Closed"
            Else
                choice = "All"
            End If
        End If

        'Test for open/closed/all - fill grid
        If choice = "All" Then
            dsVouchers = GetAllVouchers("dtVouchers")
        Else
            dsVouchers = GetOpenOrClosedVouchers("dtVouchers", choice)
        End If


        'Test for a null dataset and there are no records in vouchers
        If dsVouchers Is Nothing Then
            Dim upd As New Frm1VoucherExplainer
            upd.Show()
            Me.Close()
            Exit Sub
        End If

        If dsVouchers.Tables("dtVouchers").Rows.Count > 0 Then
            'Grid Table from dataset
            Fillgrid()

            'Only one row visble in grid
            If DgvVouchers.Rows.Count = 1 Then
                DgvVouchers.Rows(0).Selected = True
            End If
        End If

    End Sub


    'Grid the records
    Private Sub Fillgrid()
        'Bold column headers
        DgvVouchers.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        'dataset with grid view
        With DgvVouchers
            .DataSource = dsVouchers.Tables("dtVouchers")
        End With

        'Don't show or specify column widths on these items
        With DgvVouchers.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        ' The leading space in the header text is kept as it stands.
        With DgvVouchers.Columns("appReceivedDate")
            .Width = 80
            .HeaderText = " App Received Date"
        End With
        With DgvVouchers.Columns("voucherNumber")
            .Width = 60
            .HeaderText = "Voucher No."
        End With
        With DgvVouchers.Columns("amount")
            .Width = 60
            .HeaderText = "Amount"
            ' "c" formats the amount as currency in the current culture.
            .DefaultCellStyle.Format = "c" 'currency
        End With
        With DgvVouchers.Columns("petsName")
            .Width = 60
            .HeaderText = "Pet's Name"
        End With
        With DgvVouchers.Columns("phone")
            .Width = 85
            .HeaderText = "Phone"
        End With
        'Hide person ID Column
        With DgvVouchers.Columns("personID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With DgvVouchers.Columns("lastName")
            .Width = 85
            .HeaderText = "Last Name"
        End With
        With DgvVouchers.Columns("firstName")
            .Width = 75
            .HeaderText = "First Name"
        End With
        With DgvVouchers.Columns("street")
            .Width = 90
            .HeaderText = "Street"
        End With
        With DgvVouchers.Columns("city")
            .Width = 75
            .HeaderText = "City"
        End With
        With DgvVouchers.Columns("state")
            .Width = 40
            .HeaderText = "State"
        End With
        With DgvVouchers.Columns("zip")
            .Width = 75
            .HeaderText = "Zip"
        End With
        'Hide Status Column
        With DgvVouchers.Columns("status")
            .Visible = False
        End With
        'Hide Sent Date Column
        With DgvVouchers.Columns("sentDate")
            .Visible = False
        End With

        CheckForExpiredCerts()

    End Sub

    'This routine checks for expired certifications
    Private Sub CheckForExpiredCerts()
        Dim d1, d2 As Date

        'Check the sent date + 90 days
        For i As Integer = 0 To DgvVouchers.Rows.Count - 1
            ' Columns 13 and 14 are read by index, not name. They are status and sentDate in the
            ' bound table's column order, so any change to that order changes what is tested here.
            ' Reordering by the user moves only the display, so it has no effect.
            If DgvVouchers(13, i).Value = "Open" Then
                d1 = DgvVouchers(14, i).Value
                ' An open voucher is flagged once today reaches sent date plus 90 days, because
                ' the test is a strict less-than. Sent 89 days ago is not flagged; sent exactly 90
                ' or 100 days ago is.
                d2 = DateAdd(DateInterval.Day, 90, d1)
                If Today.Date < d2 Then
                Else
                    DgvVouchers.Rows(i).DefaultCellStyle.BackColor = Color.MistyRose
                End If
            End If
        Next
    End Sub


    'Changes to the txtboxLastName filters and grids the dataset
    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        gridFilter(TxtboxLastName, "lastName", dsVouchers, "dtVouchers", DgvVouchers)
        ' Row colours are set per grid row, so they are reapplied after the filter changes which
        ' rows are shown.
        CheckForExpiredCerts()
    End Sub


    'This button adds to the database
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        'Clean slate end both the global and local lblMessage text
        lblMessage.Text = String.Empty
        g_message = String.Empty

        'Get which rb is selected
        For Each ctrl As Control In grpboxVouchers.Controls
            If TypeOf (ctrl) Is RadioButton Then
                If CType(ctrl, RadioButton).Checked Then
                    g_radioButtonSelected = ctrl.Text
                End If
            End If
        Next


        'Set global search variables
        g_peopleIDs.Clear()
        g_recordID = Nothing
        g_mode = "addNew"
        g_requestingForm = Me.Name
        g_pcoIdentification = String.Empty
        g_navChoice = "Frm1Voucher"

        forwardNav(g_navChoice)

    End Sub


    'Close
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        g_message = String.Empty
        Me.Close()
    End Sub

    'Test for user seleccted record
    Private Function testForOneVoucher() As Boolean
        ' SelectedRows counts only whole selected rows, so a selected cell alone gives zero here.
        ' More than one row passes this test.
        If DgvVouchers.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a voucher"
            Return False
        Else
            Return True
        End If
    End Function


    'Populates the voucher IDs of an open voucher or a closed voucher to edit or delete
    Private Sub PopulateVouchersID()
        g_peopleIDs.Clear()
        g_rowNumbers.Clear()

        'unable to use DgvVoucher.selectedRows.cells becayse order changes becuase join on tables
        If DgvVouchers.RowCount > 0 Then
            For i As Integer = 0 To DgvVouchers.RowCount - 1
                If DgvVouchers.Rows(i).Selected = True Then
                    ' Cells(6) is personID and Cells(0) is ID, by position. Exit For keeps only
                    ' the first selected row, so g_peopleIDs and g_rowNumbers hold at most one
                    ' entry.
                    g_peopleIDs.Add(DgvVouchers.Rows(i).Cells(6).Value)
                    g_recordID = DgvVouchers.Rows(i).Cells(0).Value 'voucher ID
                    g_rowNumbers.Add(i)
                    Exit For
                End If
            Next
        End If

    End Sub


    'Allows user to copy the selection in a row
    'This sub is called from the action combo box
    Private Sub CopySelection()
        If DgvVouchers.SelectedCells.Count > 0 Then
            Try
                ' This is checked again inside the Try so an empty selection never reaches
                ' GetClipboardContent.
                If DgvVouchers.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' Add the selection to the clipboard.
                    Clipboard.SetDataObject(DgvVouchers.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
                Exit Sub
            End Try
        Else
            lblMessage.Text = "You must select some content"
            Exit Sub
        End If
    End Sub


    'If you double click on the cell go to the edit page
    Private Sub DgvVouchers_DoubleClick(sender As Object, e As EventArgs) Handles DgvVouchers.DoubleClick
        ' A double-click anywhere on the grid goes through the same selection checks as the Edit
        ' button.
        BtnEdit_Click(sender, e)
    End Sub


    'This button deletes from the database
    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        'Clean slate end both the global and local lblMessage text
        lblMessage.Text = String.Empty
        g_message = String.Empty

        'A voucher must be selected
        If testForOneVoucher() = False Then
            Exit Sub
        End If

        'Confirms deleting which also deletes children
        Dim result = MessageBox.Show("Confirm the deletion of this voucher", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        'Three possible responses
        Select Case result
            Case DialogResult.Yes
                ' Only the first selected row is deleted, even when several are selected.
                PopulateVouchersID()
                'delete voucher
                deleteVoucher(g_recordID)

                g_message = "Voucher deleted"
                g_requestingForm = Me.Name
                ' Navigation runs before Close so this form's name and message are already set for
                ' the next form.
                backwardNav()
                Me.Close()

            Case DialogResult.No

            Case DialogResult.Cancel

        End Select
    End Sub

    'This button edits the database
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click

        'Clean slate end both the global and local lblMessage text
        lblMessage.Text = String.Empty
        g_message = String.Empty

        g_mode = "edit"

        ' A cell selection gives zero rows here, so the user is asked to select a voucher.
        Select Case DgvVouchers.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a voucher"
            Case 1
                g_requestingForm = Me.Name
                PopulateVouchersID()
                SetPCOGlobals()

                If rbClosed.Checked Then
                    g_navChoice = "Frm1VoucherClose"
                    forwardNav(g_navChoice)
                Else
                    If rbAll.Checked Then
                        'Test for closed voucher
                        For i As Integer = 0 To DgvVouchers.Rows.Count - 1
                            If DgvVouchers.Rows(i).Selected = True Then
                                ' In the All listing the status column decides the target form. A
                                ' closed voucher opens the close form instead of the voucher form.
                                If DgvVouchers(13, i).Value = "Closed" Then
                                    g_navChoice = "Frm1VoucherClose"
                                    forwardNav(g_navChoice)
                                    Exit For
                                End If
                                g_navChoice = "Frm1Voucher"
                                forwardNav(g_navChoice)
                                Exit For
                            End If
                        Next
                    Else
                        g_navChoice = "Frm1Voucher"
                        forwardNav(g_navChoice)
                    End If

                End If

            Case Else
                lblMessage.Text = "Please select only one voucher"
        End Select
    End Sub


    'This sub processes whatever actoin the user chooses
    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged

        'Clean slate end both the global and local lblMessage text
        g_message = String.Empty
        lblMessage.Text = String.Empty

        ' SelectedIndexChanged does not fire when the same item is picked again. Repeating an
        ' action needs a different item chosen first.
        m_choice = CmbboxNav.SelectedItem
        Select Case m_choice
            Case "Close Voucher"


                Select Case DgvVouchers.SelectedRows.Count
                    Case 0
                        lblMessage.Text = "Please select a voucher"
                    Case 1
                        'Test for closed voucher
                        If rbClosed.Checked Then
                            lblMessage.Text = "Voucher already closed"
                            Exit Sub
                        End If

                        'Test for closed voucher
                        If rbAll.Checked Then
                            For i As Integer = 0 To DgvVouchers.Rows.Count - 1
                                If DgvVouchers.Rows(i).Selected = True Then
                                    If DgvVouchers(13, i).Value = "Closed" Then
                                        lblMessage.Text = "Voucher already closed"
                                        Exit Sub
                                    End If

                                    PopulateVouchersID()
                                    SetPCOGlobals()
                                    ' Closing a voucher opens the close form in addNew mode.
                                    g_mode = "addNew"
                                    g_requestingForm = Me.Name
                                    g_navChoice = "Frm1VoucherClose"
                                    forwardNav(g_navChoice)
                                    Exit For
                                End If
                            Next
                        Else
                            PopulateVouchersID()
                            SetPCOGlobals()
                            g_mode = "addNew"
                            g_requestingForm = Me.Name
                            g_navChoice = "Frm1VoucherClose"
                            forwardNav(g_navChoice)
                        End If


                    Case Else
                        lblMessage.Text = "Please select only one voucher"
                        Exit Sub
                End Select

            Case "Reopen Voucher"

                Select Case DgvVouchers.SelectedRows.Count
                    Case 0
                        lblMessage.Text = "Please select a voucher"
                    Case 1
                        'Test for open voucher
                        For i As Integer = 0 To DgvVouchers.Rows.Count - 1
                            If DgvVouchers.Rows(i).Selected = True Then
                                'Test for open vouchere
                                If DgvVouchers(13, i).Value = "Open" Then
                                    lblMessage.Text = "Voucher already open"
                                    Exit Sub
                                End If
                                ' The ID is set directly here, so g_peopleIDs keeps whatever it
                                ' held before.
                                g_recordID = DgvVouchers(0, i).Value

                                Dim result = MessageBox.Show("Do you want to reopen this voucher?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                                Select Case result
                                    Case DialogResult.OK


                                        ReopenVoucher()
                                        lblMessage.Text = "Voucher reopened"
                                        ' Checking Open reloads the grid so the reopened voucher
                                        ' appears. The Open handler leaves lblMessage alone, so
                                        ' "Voucher reopened" stays visible.
                                        rbOpen.Checked = True
                                        Exit Sub
                                    Case DialogResult.Cancel
                                        Exit Sub
                                End Select
                            End If
                        Next
                    Case Else
                        lblMessage.Text = "Please select only one voucher"
                        Exit Sub
                End Select

            Case "PCO Details"
                'Clean slate end both the global and local lblMessage text
                g_message = String.Empty
                lblMessage.Text = String.Empty

                If testForOneVoucher() = True Then
                    'get voucher details and person details
                    g_peopleMode = "edit"
                    g_requestingForm = Me.Name
                    PopulateVouchersID()
                    SetPCOGlobals()
                    g_navChoice = "Frm1Person"
                    forwardNav(g_navChoice)
                    Exit Sub
                End If

            Case "History"

                'Clean slate end both the global and local lblMessage text
                g_message = String.Empty
                lblMessage.Text = String.Empty

                If testForOneVoucher() = True Then
                    'Global reset variables
                    g_requestingForm = Me.Name
                    PopulateVouchersID()
                    SetPCOGlobals()
                    g_navChoice = "Frm1History"
                    forwardNav(g_navChoice)
                    Exit Sub
                End If

            Case "Copy Selection"
                CopySelection()
        End Select

    End Sub


    'Help
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Process.Start opens the page in the default browser. Any failure is caught and shown
            ' as a message.
            Process.Start("https://www.petshelter-docs.example/User-Guide-V2/spay_neuter_vouchers.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

End Class
