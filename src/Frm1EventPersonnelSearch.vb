' Searches event personnel. On load it fetches a DataSet of records, binds the named table to
' DgvPeople with its ID columns hidden, and filters the grid live as the user types in seven text
' boxes. Choosing a row copies that row's IDs and name into shared globals, saves the text box
' contents in cEventPersonnelSearchScreenVariables, and opens a form chosen by the row's role.
' When the form is opened again while that saved state is active, the load step restores the
' selected row from g_recordID and refills the text boxes, which reapplies the filter. Closing
' clears the active flag, so the next open starts blank.
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewContentAlignment
Imports System.Windows.Forms
Imports System.Data.SQLite

Public Class Frm1EventPersonnelSearch

    ''' <summary>
    ''' Replaced on every GetThePeopleList call; the filter handler and Fillgrid read its
    ''' "dtEventPersonnelSearchRecords" table.
    ''' </summary>
    Private dsEventPersonnel As DataSet = New DataSet()

    Private Sub Frm1EventPersonnelSearch_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            lblTitle.Text = "Search Event Personnel"

            ' SetFormCommonCode runs first because it reads g_requestingForm and g_message before
            ' this form changes them; the grid is then loaded before any saved state is restored
            ' onto it.
            SetFormCommonCode()
            GetThePeopleList()

            If cEventPersonnelSearchScreenVariables.active = True Then

                ' The flag is cleared at once, so saved search state is restored only on the first
                ' load after a forward navigation.
                cEventPersonnelSearchScreenVariables.active = False

                ' The selection is restored against the unfiltered rows; each text assignment
                ' below then fires TextChanged and narrows the view to the saved filter.
                SelectRows()

                TxtboxLastName.Text = cEventPersonnelSearchScreenVariables.lastNameText
                TxtboxFirstName.Text = cEventPersonnelSearchScreenVariables.firstNameText
                TxtboxEvent.Text = cEventPersonnelSearchScreenVariables.eventText
                TxtboxRole.Text = cEventPersonnelSearchScreenVariables.roleText
                TxtboxSponsorship.Text = cEventPersonnelSearchScreenVariables.sponsorshipText
                TxtboxAuctionItems.Text = cEventPersonnelSearchScreenVariables.auctionItemsText
                TxtboxNotes.Text = cEventPersonnelSearchScreenVariables.notesText

            End If

            TxtboxLastName.Select()
            BtnClose.Focus()

            AcceptButton = BtnClose    ' If the [Enter] key is pressed when focus is on the form, set focus to the Close button

        Catch ex As Exception
            ' The log gets the message and stack trace, while the user sees only a generic
            ' message.
            WriteErrorLog("Error occurred:  Frm1EventPersonnelSearch.Frm1EventPersonnelSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub
#Region "Common Code"
    ''' <summary>
    ''' Filled from g_requestingForm by SetFormCommonCode, so it keeps the caller's name even after
    ''' this form sets g_requestingForm to itself.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private Sub SetFormCommonCode()

        '   1. Save the form width.
        '   2. Set the m_requestingForm to the requesting form
        '   3. Set the lblMessage to any message issued by the requesting form
        '   4. Set the icon on the form
        '   5. Set the form text label that lists the app name, version and form name
        '   6. Set the title and message label postion on the form
        '   7. Set fonts and colors of controls on the form (based on properties control class
        '      in Common Helpers folder

        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        Dim ico As System.Drawing.Icon = New Drawing.Icon(myIcon)
        Me.Icon = ico

        Dim frm As String
        frm = Me.Name
        ' Removes the first four characters of the form name, so "Frm1EventPersonnelSearch"
        ' becomes "EventPersonnelSearch" in the window caption.
        frm = frm.Remove(0, 4)

        Me.Text = myAppName & " - " & myAppVersion & " - " & frm

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub
#End Region

    ''' <summary>
    ''' Works like BtnEdit_Click, but it leaves g_mode unchanged and does not call
    ''' eventsDB.setEventGlobals.
    ''' </summary>
    Private Sub BtnDetailsOrEditClicked()

        g_message = String.Empty

        If DgvPeople.SelectedRows.Count = 0 Then

            lblMessage.Text = "You must select a person"


        Else
            g_requestingForm = Me.Name
            setEventPersonnelSearchScreenVariables()

            g_peopleIDs.Clear()

            ' Only the first selected row in grid order is used, because Exit For ends the loop
            ' after the navigation.
            For rowID = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(rowID).Selected = True Then


                    ' Cells are read by position (0, 1, 2, 3, 6), so these indexes depend on the
                    ' column order of the returned table, not on the names Fillgrid sets.
                    g_recordID = DgvPeople.Item(0, rowID).Value
                    g_peopleIDs.Add(DgvPeople.Item(1, rowID).Value)
                    g_peopleNames.Add(DgvPeople.Item(3, rowID).Value)
                    g_eventID = DgvPeople.Item(2, rowID).Value
                    SetPCOGlobals()

                    Select Case DgvPeople.Item(6, rowID).Value
                        Case "Donor"
                            g_navChoice = "Frm1EventDonation"
                            forwardNav(g_navChoice)
                        Case "Attendee"
                            g_navChoice = "Frm1EventAttendee"
                            forwardNav(g_navChoice)
                        Case Else
                            ' A role already held in g_eventRole is kept; the row's role is copied
                            ' in only when the global is empty.
                            If g_eventRole = String.Empty Then
                                g_eventRole = DgvPeople.Item(6, rowID).Value
                            End If
                            g_navChoice = "Frm1EventOther"
                            forwardNav(g_navChoice)
                    End Select

                    Exit For

                End If

            Next

        End If

    End Sub
    ''' <summary>
    ''' Snapshot of the search boxes, read back by the Load handler when this form is reopened.
    ''' </summary>
    Private Sub setEventPersonnelSearchScreenVariables()
        cEventPersonnelSearchScreenVariables.active = True
        cEventPersonnelSearchScreenVariables.lastNameText = TxtboxLastName.Text
        cEventPersonnelSearchScreenVariables.firstNameText = TxtboxFirstName.Text
        cEventPersonnelSearchScreenVariables.eventText = TxtboxEvent.Text
        cEventPersonnelSearchScreenVariables.roleText = TxtboxRole.Text
        cEventPersonnelSearchScreenVariables.sponsorshipText = TxtboxSponsorship.Text
        cEventPersonnelSearchScreenVariables.auctionItemsText = TxtboxAuctionItems.Text
        cEventPersonnelSearchScreenVariables.notesText = TxtboxNotes.Text
    End Sub
    ''' <summary>
    ''' With exactly one row, that row is selected. Otherwise the row whose column 0 equals
    ''' g_recordID is selected and scrolled into view. When g_recordID is 0 or less, or no row
    ''' matches, nothing stays selected.
    ''' </summary>
    Private Sub SelectRows()

        DgvPeople.ClearSelection()

        ' An empty grid takes the Else branch, where both loops run zero times.
        If DgvPeople.Rows.Count = 1 Then                      '   if only one row, make it selected
            DgvPeople.Rows(0).Selected = True
        Else
            If g_recordID > 0 Then
                For RowID As Integer = 0 To DgvPeople.RowCount - 1
                    If g_recordID = DgvPeople.Rows(RowID).Cells(0).Value Then
                        DgvPeople.Rows(RowID).Selected = True
                        Exit For
                    End If
                Next

                ' A second pass finds the row chosen above and makes it the first visible row.
                For RowID As Integer = 0 To DgvPeople.RowCount - 1
                    If DgvPeople.Rows(RowID).Selected = True Then
                        DgvPeople.FirstDisplayedScrollingRowIndex = RowID
                        Exit Sub
                    End If
                Next

            End If
        End If

    End Sub
    Private Sub GetThePeopleList()
        ' Empties the old set before it is replaced by the fresh query result.
        If dsEventPersonnel IsNot Nothing Then
            dsEventPersonnel.Clear()
        End If

        dsEventPersonnel = GetEventPersonnelSearchRecords("dtEventPersonnelSearchRecords")

        ' Fillgrid runs only when rows came back, so an empty result leaves the grid unbound and
        ' SelectRows is not called from here.
        If dsEventPersonnel IsNot Nothing AndAlso dsEventPersonnel.Tables("dtEventPersonnelSearchRecords").Rows.Count > 0 Then
            Fillgrid()
        End If
    End Sub
    Private Sub Fillgrid()

        Dim P As DataGridViewCellStyle
        P = DgvPeople.ColumnHeadersDefaultCellStyle
        ' Header cells use a bold copy of the default control font.
        P.Font = New Font(Control.DefaultFont, FontStyle.Bold)


        With DgvPeople

            ' Binding to the table shows its DefaultView, so RowFilter changes made in TextChanged
            ' show in the grid at once.
            .DataSource = dsEventPersonnel.Tables("dtEventPersonnelSearchRecords")

            ' The ID columns are hidden but stay in the cells, where the navigation code reads
            ' them by index.
            With .Columns("eventTableID")
                .Visible = False
            End With


            With .Columns("peopleTableID")
                .Visible = False
            End With

            With .Columns("eventID")
                .Visible = False
            End With

            With .Columns("lastName")
                .Width = 100
                .HeaderText = "Last Name"
            End With

            With .Columns("firstName")
                .Width = 100
                .HeaderText = "First Name"

            End With

            With .Columns("eventName")
                .Width = 100
                .HeaderText = "Event"
            End With

            With .Columns("role")
                .Width = 75
                .HeaderText = "Role"
            End With

            With .Columns("sponsorshipLevel")
                .Width = 100
                .HeaderText = "Sponsorship"
            End With

            With .Columns("auctionRaffleItem")
                .Width = 100
                .HeaderText = "Auction/Raffle Items"
            End With

            With .Columns("notes")
                .Width = 200
                .HeaderText = "Notes"
            End With

        End With
        ' Selection is set only after binding, because the rows do not exist before then.
        SelectRows()
    End Sub
    ''' <summary>
    ''' Every box change rebuilds the whole filter from all seven boxes. The terms are joined with
    ''' AND, so each filled box narrows the rows. The first five fields match by prefix ('Sm*'), and
    ''' the last two match anywhere in the text ('%gift%').
    ''' </summary>
    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged, TxtboxFirstName.TextChanged, TxtboxEvent.TextChanged, TxtboxRole.TextChanged, TxtboxSponsorship.TextChanged, TxtboxAuctionItems.TextChanged, TxtboxNotes.TextChanged

        ' Each box value goes through EscapeLikeValue before it is placed inside the quoted
        ' pattern.
        Dim expression As String =
          String.Format(
            "lastName Like '{0}*' AND firstName LIKE '{1}*' AND eventName LIKE '{2}*' AND role LIKE '{3}*' AND sponsorshipLevel LIKE '{4}*' AND auctionRaffleItem LIKE '%{5}%' AND  notes LIKE '%{6}%'", EscapeLikeValue(TxtboxLastName.Text), EscapeLikeValue(TxtboxFirstName.Text), EscapeLikeValue(TxtboxEvent.Text), EscapeLikeValue(TxtboxRole.Text), EscapeLikeValue(TxtboxSponsorship.Text), EscapeLikeValue(TxtboxAuctionItems.Text), EscapeLikeValue(TxtboxNotes.Text))


        dsEventPersonnel.Tables("dtEventPersonnelSearchRecords").DefaultView.RowFilter = expression

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '   KeyDown
        '       Enter key invokes Close Button

        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
#Region "Click Events"
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag stops the next open of this form from restoring the current search.
        cEventPersonnelSearchScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            ' Both the on-screen message and the shared message are cleared before help opens.
            lblMessage.Text = String.Empty
            g_message = String.Empty
            System.Diagnostics.Process.Start("https://www.help-docs.example/User-Guide-V2/searching_event_personnel.htm")

        Catch ex As Exception
            ' Any failure to start the help page shows this one message.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        '   copy selected cells
        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                ' Add the selection to the clipboard.
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' GetClipboardContent builds the copied data from the selected cells only.
                    Clipboard.SetDataObject(
                        DgvPeople.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub
    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' Double-clicking the grid runs the same code as the Edit button.
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_mode = "edit"
        g_message = String.Empty

        If DgvPeople.SelectedRows.Count = 0 Then

            lblMessage.Text = "You must select a person"


        Else
            g_requestingForm = Me.Name
            setEventPersonnelSearchScreenVariables()

            ' Both lists are cleared, so after the loop each holds the single chosen row.
            g_peopleIDs.Clear()
            g_peopleNames.Clear()

            For rowID = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(rowID).Selected = True Then


                    g_recordID = DgvPeople.Item(0, rowID).Value
                    g_peopleIDs.Add(DgvPeople.Item(1, rowID).Value)
                    g_peopleNames.Add(DgvPeople.Item(3, rowID).Value)
                    g_eventID = DgvPeople.Item(2, rowID).Value
                    ' These global setters run only after g_recordID, g_peopleIDs, g_peopleNames
                    ' and g_eventID are filled from the chosen row.
                    eventsDB.setEventGlobals()
                    SetPCOGlobals()

                    ' Routing by role: "Donor" opens Frm1EventDonation, "Attendee" opens
                    ' Frm1EventAttendee, and any other value, such as "Sponsor", opens
                    ' Frm1EventOther.
                    Select Case DgvPeople.Item(6, rowID).Value
                        Case "Donor"
                            g_navChoice = "Frm1EventDonation"
                            forwardNav(g_navChoice)
                        Case "Attendee"
                            g_navChoice = "Frm1EventAttendee"
                            forwardNav(g_navChoice)
                        Case Else
                            If g_eventRole = String.Empty Then
                                g_eventRole = DgvPeople.Item(6, rowID).Value
                            End If
                            g_navChoice = "Frm1EventOther"
                            forwardNav(g_navChoice)
                    End Select

                    Exit For

                End If

            Next

        End If
    End Sub

#End Region

End Class
