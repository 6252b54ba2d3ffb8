Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel

''' <summary>
''' Query screen for event personnel. Each role has its own create/fill pair that builds an unbound
''' grid column by column, so the grid layout depends on the role chosen at the last Go click.
''' </summary>
Public Class Frm1EventQuery

    ''' <summary>
    ''' The row order of dsEvents is also the item order of lstboxEvents, and lblGo_Click relies on
    ''' it.
    ''' </summary>
    Dim dsEvents As New DataSet
    Dim dsEventPersonnelRecords As New DataSet
    ''' <summary>
    ''' These are the column positions of key fields in the layout built last. Each create routine
    ''' sets its own, e.g. email is 10 for donors but 9 for attendees.
    ''' </summary>
    Dim m_LastNameIndex As Integer = 0
    Dim m_FirstNameIndex As Integer = 0
    Dim m_EmailIndex As Integer = 0
    Dim m_IdIndex As Integer = 0
    Dim m_MailListIndex As Integer = 0
    Dim m_requestingForm As String = String.Empty


    Private Sub Frm1EventQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Query Event Personnel"
            SetFormCommonCode()
            GetTheEventList()
            ' This must follow GetTheEventList, since it selects list items by name and finds
            ' nothing until the list is filled.
            Dim restored As Boolean = cEventQueryScreenVariables.active
            restoreQueryScreenVariables()
            If g_eventName = String.Empty Then
            Else
                For i = 0 To lstboxEvents.Items.Count - 1
                    If lstboxEvents.Items(i) = g_eventName Then
                        ' SetSelected raises SelectedIndexChanged, which clears the grid rows and
                        ' the totals.
                        lstboxEvents.SetSelected(i, True)
                    End If
                Next
            End If

            ' The restored query runs again, so the rows are there to reselect; Go clears the message.
            If restored Then
                lblGo_Click(lblGo, EventArgs.Empty)
                lblMessage.Text = g_message
            End If
            ' positions cursor on event just updated when entering the update screen again
            If g_peopleIDs.Count > 0 Then
                ' Column 0 holds the event-table record ID in every layout, so it is compared with
                ' the g_recordID saved by BtnEdit_Click.
                For i = 0 To DgvPeople.RowCount - 1
                    If DgvPeople(0, i).Value = g_recordID Then
                        DgvPeople.Rows.Item(i).Selected = True
                        Exit For
                    End If
                Next

                ' This scrolls so the reselected row is the first visible row.
                For i = 0 To DgvPeople.RowCount - 1
                    If DgvPeople.Rows(i).Selected = True Then
                        DgvPeople.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next
            End If
            ' The totals are blanked last, after any selection events raised above.
            lblTotals1.Text = String.Empty
            lblTotals2.Text = String.Empty
            lstboxEvents.Select()
            BtnClose.Focus()
            ' Enter now clicks Close unless the focused control handles Enter itself.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1EventQuery.Frm1EventQuery_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' This copies shared globals into the form. g_requestingForm is captured here, before
    ''' BtnEdit_Click overwrites it with this form's name.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As New System.Drawing.Icon(myIcon)
        Me.Icon = ico
        ' This drops the first four characters of the form name, e.g. "Frm1EventQuery" becomes
        ' "EventQuery". A name shorter than four characters would throw.
        Dim mytitle As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & mytitle
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

#Region "Validation"
    ''' <summary>
    ''' The event check fails on the first pass. The role check reads the first checked button into
    ''' g_radioButtonSelected and only reports an empty role on the second pass (i = 1).
    ''' </summary>
    Private Function ValidData() As Boolean
        For i = 0 To 1
            If lstboxEvents.SelectedItems.Count = 0 Then
                lblMessage.Text = "You must select an event"
                Return False
            End If
            For Each ctrl As Control In grpboxRoleTypes.Controls
                If TypeOf ctrl Is RadioButton Then
                    If CType(ctrl, RadioButton).Checked Then
                        g_radioButtonSelected = ctrl.Text
                        Exit For
                    End If

                End If
            Next

            If g_radioButtonSelected.Trim = String.Empty Then
                If i = 1 Then
                    lblMessage.Text = "Please select an event role"
                    Return False
                End If
            End If
        Next

        Return True
    End Function
#End Region

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' On .NET Framework, Process.Start with a web address opens it in the default browser.
            ' Any failure shows the message instead.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/querying_event_personnel.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub restoreQueryScreenVariables()
        ' The flag is cleared before restoring, so a later load with no new Go click leaves the
        ' controls alone.
        If cEventQueryScreenVariables.active = True Then
            cEventQueryScreenVariables.active = False

            For i = 0 To lstboxEvents.Items.Count - 1
                If lstboxEvents.Items(i) = g_eventName Then
                    lstboxEvents.SetSelected(i, True)
                End If
            Next

            ' Only the strings listed here check a button. Any other saved value leaves every role
            ' unchecked.
            Select Case cEventQueryScreenVariables.typeOfPersonnel
                Case "Donor"
                    rbDonors.Checked = True
                Case "Auction Winner"
                    rbAuctionWinners.Checked = True
                Case "Prize Winner"
                    rbPrizeWinners.Checked = True
                Case "Event Volunteer"
                    rbVolunteers.Checked = True
                Case "Supplier"
                    rbSuppliers.Checked = True
                Case "Vendor"
                    rbVendors.Checked = True
                Case "Attendee"
                    rbAttendees.Checked = True
                Case "Other"
                    rbOther.Checked = True
            End Select

        End If
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        CopySelection()
    End Sub

    ''' <summary>
    ''' The parameter has no As clause, so it is typed Object and hides the field of the same name.
    ''' Tables is then resolved at run time.
    ''' </summary>
    Private Sub Fillgrid(ByVal dsEventPersonnelRecords)
        With DgvPeople
            .DataSource = dsEventPersonnelRecords.Tables("dtEventPersonnelRecords")
        End With


        'Find out which view is needs to be shown and set colummns accordingly
        ' Hide the ID for now 
        With DgvPeople.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With DgvPeople.Columns("personID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With DgvPeople.Columns("lastName")
            .Width = 85
            .HeaderText = "Last Name"
        End With
        With DgvPeople.Columns("firstName")
            .Width = 85
            .HeaderText = "First Name"
        End With
        With DgvPeople.Columns("role")
            .Width = 90
            .HeaderText = "Role"
        End With
        ' Select Case True runs the first Case whose expression is True. The sponsorship column
        ' keeps a header only for donors, auction winners and prize winners.
        Select Case True
            Case rbDonors.Checked, rbAuctionWinners.Checked, rbPrizeWinners.Checked
                With DgvPeople.Columns("sponsorshipLevel")
                    .Width = 90
                    .HeaderText = "Sponsorship Level"
                End With
            Case Else
                With DgvPeople.Columns("sponsorshipLevel")
                    .Width = .MinimumWidth
                    .HeaderText = String.Empty
                End With
        End Select

        With DgvPeople.Columns("spacesEncumbered")
            .HeaderText = "Spaces"
            .Width = 50
        End With

        With DgvPeople.Columns("amount")
            .HeaderText = "Amount"
            .DefaultCellStyle.Format = "c"
            .Width = 60
        End With

        With DgvPeople.Columns("phone")
            .Width = 75
            .HeaderText = "Phone"
        End With
        With DgvPeople.Columns("email")
            .Width = 75
            .HeaderText = "Email"
        End With
        With DgvPeople.Columns("item")
            .Width = 75
            .HeaderText = "Item"
        End With
        With DgvPeople.Columns("notes")
            .Width = 250
            .HeaderText = "Notes"
        End With

    End Sub


    ''' <summary>
    ''' This fills the event list box from dtEvents, one item per row in row order. A single event
    ''' is selected at once; otherwise the event named in g_eventName is selected if it is present.
    ''' </summary>
    Private Sub GetTheEventList()
        dsEvents.Clear()

        dsEvents = eventsDB.GetTheEventList("dtEvents")

        If Not dsEvents Is Nothing AndAlso dsEvents.Tables("dtEvents").Rows.Count > 0 Then
            For i = 0 To dsEvents.Tables("dtEvents").Rows.Count - 1
                lstboxEvents.Items.Add(dsEvents.Tables("dtEvents").Rows(i).Item("eventName"))
            Next
        End If
        ' With exactly one event there is nothing to choose, so it is selected and the name match
        ' below is skipped.
        If lstboxEvents.Items.Count = 1 Then
            lstboxEvents.SetSelected(0, True)
            Exit Sub
        End If

        For i = 0 To dsEvents.Tables("dtEvents").Rows.Count - 1
            ' Is compares object identity, not text. The text match is done with = below.
            If g_eventName Is String.Empty Then
                Continue For
            Else
                If lstboxEvents.Items(i) = g_eventName Then
                    lstboxEvents.SetSelected(i, True)
                    Exit For
                End If
            End If
        Next
    End Sub


#Region "Donor Section"

    ''' <summary>
    ''' Builds the 13 unbound donor columns and one empty row per dtEventDonors row. fillDonorGrid
    ''' then writes cells by position, so the header order here, its columnNames order and the m_
    ''' indexes must stay in step.
    ''' </summary>
    Private Sub createDonorGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventDonors table, the following columns make up the unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   amount
        '   donationType    ("Money", "Auction Item", "Raffle Item", "In Kind")
        '   sponsorshipLevel
        '   noOfSponsorships   maybe, if there is need for more spaces than the sponsorship gives
        '   auctionRaffleItem
        '   phone
        '   email
        '   maillist
        '   notes
        '

        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        ' make sure that there is something there for this table
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Amount", "Type", "Sponsorship Level", "Spaces Allotted", "Item(s)", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 10
        m_IdIndex = 1
        m_MailListIndex = 11
        For index As Integer = 0 To 12
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            ' Mail List (index 11) uses a check box cell template, so its cells show the maillist
            ' value as a check box.
            If index = 11 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 11 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        ' Columns 0 and 1 are hidden but still carry the record ID and the person ID that
        ' BtnEdit_Click and BtnHistory_Click read.
        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        ' insert the rows that will hold the donor data
        For myrows = 0 To dsEventPersonnelRecords.Tables("dtEventDonors").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        ' Format "c" shows the amount as currency in the current culture.
        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"
        DgvPeople.Columns(4).Width = 75
        DgvPeople.Columns(7).Width = 70
        DgvPeople.Columns(12).Width = 300
    End Sub


    ''' <summary>
    ''' This copies each dtEventDonors row into the grid row of the same index, then totals column 4
    ''' (amount) by the type in column 5.
    ''' </summary>
    Private Sub fillDonorGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "amount", "donationType", "sponsorshipLevel", "noOfSponsorships", "auctionRaffleItem", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventDonors").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 12
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventDonors").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next
        ' Not really interested in the individual amounts, but the account totals that land on the event.
        '            ie, total money, total auction items worth, total value gifts, totall inkind donations, total auction , total raffle, grand total, grand total spaces
        ' 1. Total for all money donations,      2. total of all auctions from money, inkind and auction items
        ' 3. total of all inkind               4. total of all raffle items
        ' 5. Grand total of all


        lblTotals1.Visible = True
        lblTotals2.Visible = True
        ' The totals are Integer, so each amount is converted to a whole number as it is added.
        Dim totalMoneyDonations As Integer = 0
        Dim totalInKindDonations As Integer = 0
        Dim totalAuctionItems As Integer = 0
        Dim totalRaffleItems As Integer = 0
        Dim grandTotal As Integer = 0

        '  Assumption;  one would assume that all money donations for auction and raffle items would be recorded here in this table.
        '          so we shouldnt need to add those values to the running total
        For row As Integer = 0 To DgvPeople.Rows.Count - 1
            ' Types other than the four listed count only toward grandTotal. Example: Money 100,
            ' In Kind 50 and a row of any other type at 25 give sub-totals of 150 but a grand
            ' total of 175.
            Select Case DgvPeople(5, row).Value
                Case "Money"
                    totalMoneyDonations += DgvPeople(4, row).Value
                Case "Auction Item"
                    totalAuctionItems += DgvPeople(4, row).Value
                Case "Raffle Item"
                    totalRaffleItems += DgvPeople(4, row).Value
                Case "In Kind"
                    totalInKindDonations += DgvPeople(4, row).Value
            End Select
            grandTotal += DgvPeople(4, row).Value
        Next

        ' FormatCurrency with 0 digits shows whole units, e.g. 1250 shows as $1,250 under a US
        ' culture.
        lblTotals1.Text = "Total Money Donations: " & FormatCurrency(totalMoneyDonations, 0) & vbCrLf & _
                          "Total Auction Items: " & FormatCurrency(totalAuctionItems, 0) & vbCrLf & _
                          "Grand Total:   " & FormatCurrency(grandTotal, 0)
        lblTotals2.Text = "Total In Kind Donations: " & FormatCurrency(totalInKindDonations, 0) & vbCrLf & _
                          "Total Raffle Items: " & FormatCurrency(totalRaffleItems, 0)

        DgvPeople.ClearSelection()

    End Sub

#End Region

#Region "Attendee Section"

    ''' <summary>
    ''' Twelve columns. Column 2 is the hidden sponsor ID and column 7 the sponsor's last name,
    ''' which is filled after the table copy.
    ''' </summary>
    Private Sub createAttendeeGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventAttendees table, the following columns make up the unbound selection grid
        '   ID
        '   sponsorID        (ID of Person sponsoring the attendee from the peoples table)
        '   personID
        '   spacesEncumbered
        '   sponsor          The lastName of the sponsor taking it from the people table
        '   phone
        '   email
        '   maillist
        '   notes
        '
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "sponsorID", "Last Name", "First Name", "Spaces Encumbered", "Amount", "Sponsor", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 3
        m_FirstNameIndex = 4
        m_EmailIndex = 9
        m_IdIndex = 1
        m_MailListIndex = 10
        For index As Integer = 0 To 11
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 10 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 10 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(2).Visible = False
        DgvPeople.Columns(5).Width = 75
        DgvPeople.Columns(6).Width = 70
        DgvPeople.Columns(11).Width = 300


        ' insert the rows that will hold the attendee data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventAttendees").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(6).DefaultCellStyle.Format = "c"
    End Sub

    Private Sub fillAttendeeGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        ' This order must match the header order in createAttendeeGrid, apart from the gap at
        ' column 7.
        Dim columnNames() As String = New String() {"ID", "personID", "sponsor", "lastName", "firstName", "spacesEncumbered", "amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventAttendees").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 10
                ' Eleven table columns fill twelve grid columns. Grid column 7 (Sponsor) is
                ' skipped here and filled by the lookup below, so from indx 7 on the grid column
                ' is one ahead: phone goes to 8, email to 9, maillist to 10 and notes to 11. The
                ' sponsor ID read as columnNames(2) lands in hidden column 2.
                If indx = 7 Then
                    cntColumn = 8
                End If
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventAttendees").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        ' Need to load the lastName of the sponsor into the dgv
        For i = 0 To DgvPeople.Rows.Count - 1
            ' A sponsor ID of 0 or less means no sponsor, and the Sponsor cell stays empty.
            If DgvPeople(2, i).Value > 0 Then
                ' g_peopleIDs is the shared list used to pass the person to look up. It is cleared
                ' here and left holding this sponsor's ID, replacing whatever it held before.
                g_peopleIDs.Clear()
                g_peopleIDs.Add(DgvPeople(2, i).Value)
                Dim dsSponsor As DataSet
                dsSponsor = peopleDB.GetPerson("dtPerson", g_peopleIDs(0))
                ' Only the first returned row is used.
                DgvPeople(7, i).Value = dsSponsor.Tables("dtPerson").Rows(0).Item("lastname")
            End If
        Next

        ' load total spaces and the totalAmount and show them on the totals
        lblTotals1.Visible = True
        Dim totalSpaces As Integer = 0
        Dim totalAmount As Integer = 0
        ' Spaces in column 5 and the amount in column 6 are summed as Integers.
        For row As Integer = 0 To DgvPeople.Rows.Count - 1
            totalSpaces += DgvPeople(5, row).Value
            totalAmount += DgvPeople(6, row).Value
        Next

        lblTotals1.Text = "No of Spaces: " & totalSpaces & vbCrLf & _
                          "Total Amount: " & FormatCurrency(totalAmount, 0)

        DgvPeople.ClearSelection()

    End Sub

#End Region

#Region "Volunteer Section"

    ''' <summary>
    ''' Eight columns with no amount column, so the volunteer fill shows no totals.
    ''' </summary>
    Private Sub createVolunteerGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventVolunteers table, the following columns make up the unbound selection grid
        '   ID
        '   personID
        '   phone
        '   email
        '   maillist
        '   notes
        '
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 5
        m_IdIndex = 1
        m_MailListIndex = 6
        For index As Integer = 0 To 7
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 6 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 6 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(7).Width = 300
        ' insert the rows that will hold the volunteer data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventVolunteers").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

    End Sub

    Private Sub fillVolunteerGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventVolunteers").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 7
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventVolunteers").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()


    End Sub

#End Region

#Region "Vendor Section"

    Private Sub createVendorGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventVendors table, the following columns make up the unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   amountPaidByVendor
        '   phone
        '   email
        '   maillist
        '   notes
        '
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Amount Paid By Vendor", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 6
        m_IdIndex = 1
        m_MailListIndex = 7
        For index As Integer = 0 To 8
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(4).Width = 70
        DgvPeople.Columns(8).Width = 300
        ' insert the rows that will hold the vendor data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventVendors").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"

    End Sub

    ''' <summary>
    ''' The table's amount column goes into grid column 4, under the "Amount Paid By Vendor" header.
    ''' </summary>
    Private Sub fillVendorGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventVendors").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 8
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventVendors").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()

    End Sub

#End Region

#Region "Supplier Section"

    Private Sub createSupplierGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventSuppliers table, the following columns make up the  unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   amountReceivedFromSupplier
        '   phone
        '   Email
        '   MailList
        '   notes
        '
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Amount Received From Supplier", "Phone", "Email", "MailList", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 6
        m_IdIndex = 1
        m_MailListIndex = 7
        For index As Integer = 0 To 8
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(4).Width = 70
        DgvPeople.Columns(8).Width = 300
        ' insert the rows that will hold the supplier data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventSuppliers").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"
    End Sub

    ''' <summary>
    ''' The table's amount column goes into grid column 4, under the "Amount Received From Supplier"
    ''' header.
    ''' </summary>
    Private Sub fillSupplierGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventSuppliers").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 8
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventSuppliers").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()


    End Sub

#End Region

#Region "Auction Winner Section"

    Private Sub createAuctionWinnerGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventAuctionWinners table, the following columns make up the  unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   winningBid
        '   phone
        '   email
        '   maillist
        '   notes
        '
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Winning Bid", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 6
        m_IdIndex = 1
        m_MailListIndex = 7
        For index As Integer = 0 To 8
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(4).Width = 70
        DgvPeople.Columns(8).Width = 300
        ' insert the rows that will hold the auction winner data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventAuctionWinners").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"
    End Sub

    Private Sub fillAuctionWinnerGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventAuctionWinners").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 8
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventAuctionWinners").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()


    End Sub

#End Region

#Region "Prize Winners Section"

    Private Sub createPrizeWinnerGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventPrizeWinners table, the following columns make up the  unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   value
        '   item
        '   email
        '   maillist
        '   notes
        '
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Value", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 6
        m_IdIndex = 1
        m_MailListIndex = 7
        For index As Integer = 0 To 8
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(4).Width = 70
        DgvPeople.Columns(8).Width = 300
        ' insert the rows that will hold the prize winner data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventPrizeWinners").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"
    End Sub

    Private Sub fillPrizeWinnerGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "Amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventPrizeWinners").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 8
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventPrizeWinners").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()

    End Sub


#End Region

#Region "Other Section"

    Private Sub createOtherGrid(ByVal dsEventPersonnelRecords As DataSet)
        '
        '   From the eventOthers table, the following columns make up the  unbound selection grid
        '   ID
        '   eventID
        '   personID
        '   Notes In full
        '
        DgvPeople.Columns.Clear()
        Dim columnHeaders() As String = New String() {"event Table ID", "people table ID", "Last Name", "First Name", "Amount", "Phone", "Email", "Mail List", "Notes"}
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 6
        m_IdIndex = 1
        m_MailListIndex = 7
        For index As Integer = 0 To 8
            ' for each column, there is really 2 cells that apply. 1) the header cell. 2) The first row cell
            ' first we will work on the header cell.
            Dim cmpColumn As New DataGridViewColumn
            Dim cellTemplate As New DataGridViewTextBoxCell
            Dim cellTemplate2 As New DataGridViewCheckBoxCell
            ' the first row determines the type of cell within the column. we will set up the dummy cell as a textbox cell
            ' to be used by all cells in theat column if all the cells are to show text. However, if a couple of cells want
            ' a checkbox, it needs to be separately handled like for Mail List
            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                With cmpColumn
                    .CellTemplate = cellTemplate2
                    .HeaderText = columnHeaders(index)
                End With
            Else
                With cmpColumn
                    .CellTemplate = cellTemplate
                    .HeaderText = columnHeaders(index)
                End With
            End If

            If index = 7 Then   ' this is the column that wants to show checkboxes but the header row column header is text
                DgvPeople.Columns.Add(cmpColumn)
            Else
                DgvPeople.Columns.Add(cmpColumn)
            End If
        Next

        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(4).Width = 70
        DgvPeople.Columns(8).Width = 300
        ' insert the rows that will hold the other contributor data
        For row = 0 To dsEventPersonnelRecords.Tables("dtEventOthers").Rows.Count - 1
            DgvPeople.Rows.Add()
        Next

        DgvPeople.Columns(4).DefaultCellStyle.Format = "c"
    End Sub

    Private Sub fillOtherGrid(ByVal dsEventPersonnelRecords As DataSet)

        Dim cntColumn As Integer = 0
        Dim columnNames() As String = New String() {"ID", "personID", "lastName", "firstName", "amount", "phone", "email", "maillist", "notes"}
        For row As Integer = 0 To dsEventPersonnelRecords.Tables("dtEventOthers").Rows.Count - 1
            cntColumn = 0
            For indx As Integer = 0 To 8
                DgvPeople(cntColumn, row).Value = dsEventPersonnelRecords.Tables("dtEventOthers").Rows(row).Item(columnNames(indx))
                cntColumn += 1
            Next
        Next

        DgvPeople.ClearSelection()

    End Sub
#End Region

    Private Sub CopySelection()

        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                ' Add the selection to the clipboard.'
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' SetDataObject throws ExternalException while another process holds the
                    ' clipboard open, which the Catch below reports.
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

    '*****   Following section is for custom sorting of dataGridView.
    Private Sub DgvPeople_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvPeople.ColumnHeaderMouseClick
        ' Get a reference to the clicked column.
        Dim clickedColumn As DataGridViewColumn = DgvPeople.Columns(e.ColumnIndex)

        ' Get a reference to the column, if any,
        ' by which the DataGridView is currently sorted.
        Dim initialSortedColumn As DataGridViewColumn = DgvPeople.SortedColumn

        ' Determine the sort order. It is ascending unless the DataGridView
        ' is currently sorted on this column.
        Dim newSortOrder As System.ComponentModel.ListSortDirection
        ' Descending only when this same column is already sorted ascending; any other click sorts
        ' ascending. Sorting reorders the grid rows only, so grid row i no longer matches table
        ' row i. The edit and history handlers read IDs from the grid cells, not from the dataset.
        If initialSortedColumn IsNot Nothing AndAlso _
        initialSortedColumn Is clickedColumn AndAlso _
        DgvPeople.SortOrder = SortOrder.Ascending Then
            newSortOrder = System.ComponentModel.ListSortDirection.Descending
        Else
            newSortOrder = System.ComponentModel.ListSortDirection.Ascending
            If initialSortedColumn IsNot Nothing Then
                ' Remove the sort indicator from the column, if any,
                ' by which the DataGridView was already sorted.
                initialSortedColumn.HeaderCell.SortGlyphDirection = _
                    SortOrder.None
            End If
        End If

        ' Sort the DataGridView on the clicked column.
        DgvPeople.Sort(clickedColumn, newSortOrder)

        ' Indicate which column is sorted and how.
        clickedColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        ' SortGlyphDirection can be set to anything but None only when the column's SortMode is
        ' not NotSortable. That is why SortMode is switched to Programmatic before the glyph is
        ' set.
        If newSortOrder = System.ComponentModel.ListSortDirection.Ascending Then
            clickedColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
        Else
            clickedColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
        End If
    End Sub

    ''' <summary>
    ''' A double-click takes the same path as the edit picture box, including its selected-row
    ''' check.
    ''' </summary>
    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only the rows are cleared. The columns from the previous role stay until Go rebuilds them.
    ''' </summary>
    Private Sub lstboxEvents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxEvents.SelectedIndexChanged
        DgvPeople.Rows.Clear()
        lblTotals1.Text = String.Empty
        lblTotals2.Text = String.Empty
    End Sub

    Private Sub lblGo_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        If Not ValidData() Then
            Exit Sub
        Else
            lblMessage.Text = String.Empty
            lblTotals1.Text = String.Empty
            lblTotals2.Text = String.Empty


            ' close the query variables to prevent recursive loop looping
            cEventQueryScreenVariables.active = True
            ' The list box items were added in the same order as the dtEvents rows, so the
            ' selected index is also the row index. Sorting the list box, or adding items from
            ' anywhere else, would read the wrong event ID.
            Dim selectedEvent As Integer = lstboxEvents.SelectedIndex
            g_eventID = dsEvents.Tables("dtEvents").Rows(selectedEvent).Item("ID")
            g_eventName = lstboxEvents.SelectedItem

            ' At most one person ID is appended, from the first selected row of the grid as it
            ' stood before this query replaces it.
            For i = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(i).Selected = True Then
                    g_peopleIDs.Add(DgvPeople(1, i).Value)
                    Exit For
                End If
            Next


            ' A group box lets only one radio button be checked. So the loop ends with that
            ' button's caption, or with the value left from the previous query.
            For Each ctrl As Control In grpboxRoleTypes.Controls
                If TypeOf ctrl Is RadioButton Then
                    If CType(ctrl, RadioButton).Checked Then
                        cEventQueryScreenVariables.typeOfPersonnel = ctrl.Text
                    End If
                End If
            Next

            ' The Case strings must equal the radio buttons' Text from the designer. If a caption
            ' changes, that role falls to Case Else, and the raw caption stays in typeOfPersonnel,
            ' where it matches no query below.
            Select Case cEventQueryScreenVariables.typeOfPersonnel
                Case "Donors"
                    cEventQueryScreenVariables.typeOfPersonnel = "Donor"
                Case "Participants/Attendees"
                    cEventQueryScreenVariables.typeOfPersonnel = "Attendee"
                Case "Volunteers"
                    cEventQueryScreenVariables.typeOfPersonnel = "Event Volunteer"
                Case "Auction Winners"
                    cEventQueryScreenVariables.typeOfPersonnel = "Auction Winner"
                Case "Prize Winners"
                    cEventQueryScreenVariables.typeOfPersonnel = "Prize Winner"
                Case "Vendors"
                    cEventQueryScreenVariables.typeOfPersonnel = "Vendor"
                Case "Suppliers"
                    cEventQueryScreenVariables.typeOfPersonnel = "Supplier"
                Case "Other"
                    cEventQueryScreenVariables.typeOfPersonnel = "Other"
                Case Else
                    lblMessage.Text = "Please select an event role"
            End Select

            ' If it is a second or additional selection, the old tables and grid should be cleared

            If Not dsEventPersonnelRecords.Tables Is Nothing Then
                dsEventPersonnelRecords.Tables.Clear()
                DgvPeople.Columns.Clear()
            End If

            ' The table name passed to each eventsDB call is the name the create and fill routines
            ' read back, so the two must change together.
            Select Case cEventQueryScreenVariables.typeOfPersonnel
                Case "Attendee"
                    dsEventPersonnelRecords = eventsDB.GetEventAttendees("dtEventAttendees", CType(g_eventID, Integer), cEventQueryScreenVariables.typeOfPersonnel)
                    ' An empty result builds no grid and only shows the message. The previous
                    ' columns were already cleared above.
                    If dsEventPersonnelRecords.Tables("dtEventAttendees").Rows.Count > 0 Then
                        createAttendeeGrid(dsEventPersonnelRecords)
                        fillAttendeeGrid(dsEventPersonnelRecords)
                        ' Need to calculate the total of spaces to show
                        Dim noOfSpacesUsedTotal As Integer = 0
                        For myrow = 0 To DgvPeople.Rows.Count - 1
                            noOfSpacesUsedTotal += DgvPeople(5, myrow).Value
                        Next
                        ' This replaces the text fillAttendeeGrid wrote to lblTotals1, including
                        ' its amount total.
                        lblTotals1.Text = noOfSpacesUsedTotal & " spaces encumbered"
                    Else
                        lblTotals1.Text = "No spaces encumbered"
                    End If

                Case "Donor"
                    dsEventPersonnelRecords = eventsDB.GetEventDonors("dtEventDonors", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventDonors").Rows.Count > 0 Then
                        createDonorGrid(dsEventPersonnelRecords)
                        fillDonorGrid(dsEventPersonnelRecords)
                        ' This replaces fillDonorGrid's money totals in lblTotals1. The in-kind
                        ' and raffle totals stay in lblTotals2.
                        lblTotals1.Text = DgvPeople.Rows.Count & " event donors"
                    Else
                        lblTotals1.Text = "No event donors"
                    End If

                Case "Event Volunteer"
                    dsEventPersonnelRecords = eventsDB.GetEventVolunteers("dtEventVolunteers", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventVolunteers").Rows.Count > 0 Then
                        createVolunteerGrid(dsEventPersonnelRecords)
                        fillVolunteerGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event volunteers"
                    Else
                        lblTotals1.Text = "No event volunteers"
                    End If

                Case "Vendor"
                    dsEventPersonnelRecords = eventsDB.GetEventVendors("dtEventVendors", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventVendors").Rows.Count > 0 Then
                        createVendorGrid(dsEventPersonnelRecords)
                        fillVendorGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event vendors"
                    Else
                        lblTotals1.Text = "No event vendors"
                    End If

                Case "Supplier"
                    dsEventPersonnelRecords = eventsDB.GetEventSuppliers("dtEventSuppliers", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventSuppliers").Rows.Count > 0 Then
                        createSupplierGrid(dsEventPersonnelRecords)
                        fillSupplierGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event suppliers"
                    Else
                        lblTotals1.Text = "No event suppliers"
                    End If

                Case "Auction Winner"
                    dsEventPersonnelRecords = eventsDB.GetEventAuctionWinners("dtEventAuctionWinners", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventAuctionWinners").Rows.Count > 0 Then
                        createAuctionWinnerGrid(dsEventPersonnelRecords)
                        fillAuctionWinnerGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event auction winners"
                    Else
                        lblTotals1.Text = "No event auction winners"
                    End If

                Case "Prize Winner"
                    dsEventPersonnelRecords = eventsDB.GetEventPrizeWinners("dtEventPrizeWinners", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventPrizeWinners").Rows.Count > 0 Then
                        createPrizeWinnerGrid(dsEventPersonnelRecords)
                        fillPrizeWinnerGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event prize winners"
                    Else
                        lblTotals1.Text = "No event prize winners"
                    End If

                Case "Other"
                    dsEventPersonnelRecords = eventsDB.GetEventOthers("dtEventOthers", CType(g_eventID, Integer))
                    If dsEventPersonnelRecords.Tables("dtEventOthers").Rows.Count > 0 Then
                        createOtherGrid(dsEventPersonnelRecords)
                        fillOtherGrid(dsEventPersonnelRecords)
                        lblTotals1.Text = DgvPeople.Rows.Count & " event other contributors"
                    Else
                        lblTotals1.Text = "No other contributors"
                    End If
            End Select
        End If
    End Sub


    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' SelectedRows counts only whole selected rows. Under the default RowHeaderSelect mode, a
        ' selected cell alone leaves it at 0.
        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        End If

        If DgvPeople.SelectedRows.Count = 1 Then
            For i = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(i).Selected = True Then
                    g_peopleIDs.Clear()
                    ' Column 1 is the person ID in every layout.
                    g_peopleIDs.Add(DgvPeople(1, i).Value)
                    peopleDB.SetPCOGlobals()
                    ' set which view we are going to next.
                    g_navChoice = "Frm1History"
                    navigation.forwardNav(g_navChoice)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Opens the edit screen for the first selected row. Column 0 (record ID) and column 1 (person
    ''' ID) are the same in every layout, but the name column is not: 2 is Last Name for donors, and
    ''' 3 is Last Name for attendees and First Name in the other layouts.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_mode = "edit"
        g_requestingForm = MyBase.Name
        g_message = String.Empty
        ' There is no Exit For, but only one button in the group can be checked.
        For Each mycontrol As Control In grpboxRoleTypes.Controls
            If TypeOf mycontrol Is RadioButton Then
                If CType(mycontrol, RadioButton).Checked Then
                    g_radioButtonSelected = mycontrol.Text
                End If
            End If
        Next

        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        End If

        ' Both lists are cleared so the next screen receives exactly one person.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        For i = 0 To DgvPeople.Rows.Count - 1
            If DgvPeople.Rows(i).Selected = True Then
                Select Case cEventQueryScreenVariables.typeOfPersonnel
                    Case "Donor"
                        g_recordID = DgvPeople(0, i).Value
                        g_peopleIDs.Add(DgvPeople(1, i).Value)
                        g_peopleNames.Add(DgvPeople(2, i).Value)
                        peopleDB.SetPCOGlobals()
                        g_navChoice = "Frm1EventDonation"
                    Case "Attendee"
                        g_recordID = DgvPeople(0, i).Value
                        g_peopleIDs.Add(DgvPeople(1, i).Value)
                        g_peopleNames.Add(DgvPeople(3, i).Value)
                        peopleDB.SetPCOGlobals()
                        g_navChoice = "Frm1EventAttendee"
                    Case "Event Volunteer", "Vendor", "Supplier", "Auction Winner", "Prize Winner"
                        g_recordID = DgvPeople(0, i).Value
                        g_peopleIDs.Add(DgvPeople(1, i).Value)
                        g_peopleNames.Add(DgvPeople(3, i).Value)
                        peopleDB.SetPCOGlobals()
                        g_navChoice = "Frm1EventOther"
                    Case Else
                        g_recordID = DgvPeople(0, i).Value
                        g_peopleIDs.Add(DgvPeople(1, i).Value)
                        g_peopleNames.Add(DgvPeople(2, i).Value)
                        peopleDB.SetPCOGlobals()
                        ' g_eventRole is only filled when it is empty, so a role already set
                        ' elsewhere is kept.
                        If g_eventRole = String.Empty Then
                            g_eventRole = DgvPeople(4, i).Value
                        End If
                        g_navChoice = "Frm1EventOther"
                End Select
                navigation.forwardNav(g_navChoice)
                ' Only the first selected row in grid order is edited.
                Exit Sub
            End If
        Next

    End Sub

End Class
