''' <summary>
''' The rescue's events, newest first. Add and Edit open Frm1Event; the other buttons open the
''' selected event's personnel, sponsorship levels, auction items, raffle items and attachments.
''' </summary>
Public Class Frm1Events
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the table the grid is bound to; the buttons read the event ID from the selected grid
    ''' row, not from this DataSet.
    ''' </summary>
    Dim dsEvents As New DataSet

    Private Sub Frm1Events_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Events"
            SetFormCommonCode()
            GetTheEventList()
            BtnClose.Select()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Events.Frm1Events_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetTheEventList()
        dsEvents = eventsDB.GetTheEventList("dtEvents")
        ' When no events exist the grid is left unbound, so each button that needs a selection
        ' reports "Please select an event".
        If dsEvents IsNot Nothing AndAlso dsEvents.Tables("dtEvents").Rows.Count > 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub FillGrid()
        dgvEvents.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        ' The column names used below must exist in the table returned by GetTheEventList.
        dgvEvents.DataSource = dsEvents.Tables("dtEvents")
        ' ID stays as the hidden column 0; the buttons read the event ID from it.
        dgvEvents.Columns("ID").Visible = False
        With dgvEvents.Columns("eventName")
            .Width = 200
            .HeaderText = "Event"
        End With
        With dgvEvents.Columns("eventDate")
            .Width = 100
            .HeaderText = "Date"
        End With
        With dgvEvents.Columns("location")
            .Width = 200
            .HeaderText = "Location"
        End With
        With dgvEvents.Columns("notes")
            .Width = 250
            .HeaderText = "Notes"
        End With
        ' The event last worked on is selected again.
        dgvEvents.ClearSelection()
        ' Compares each row's hidden ID with g_eventID, selects the first match and scrolls it to
        ' the top; after an add, Frm1Event has set g_eventID to the new event, and after a delete
        ' it is 0, which matches no row.
        For i As Integer = 0 To dgvEvents.RowCount - 1
            If CLng(dgvEvents.Rows(i).Cells(0).Value) = g_eventID Then
                dgvEvents.Rows(i).Selected = True
                dgvEvents.FirstDisplayedScrollingRowIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' A new event has no ID yet; Frm1Event in addNew mode disables its delete button.
        g_eventID = 0
        g_requestingForm = Me.Name
        g_mode = "addNew"
        g_navChoice = "Frm1Event"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        OpenForSelectedEvent("Frm1Event")
    End Sub

    Private Sub dgvEvents_DoubleClick(sender As Object, e As EventArgs) Handles dgvEvents.DoubleClick
        ' Double-click behaves exactly like Edit.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnPersonnel_Click(sender As Object, e As EventArgs) Handles BtnPersonnel.Click
        OpenForSelectedEvent("Frm1EventPersonnel")
    End Sub

    Private Sub BtnSponsorshipLevels_Click(sender As Object, e As EventArgs) Handles BtnSponsorshipLevels.Click
        OpenForSelectedEvent("Frm1EventSponsorshipLevels")
    End Sub

    Private Sub BtnAuctionItems_Click(sender As Object, e As EventArgs) Handles BtnAuctionItems.Click
        OpenForSelectedEvent("Frm1AuctionItems")
    End Sub

    Private Sub BtnRaffleItems_Click(sender As Object, e As EventArgs) Handles BtnRaffleItems.Click
        OpenForSelectedEvent("Frm1RaffleItems")
    End Sub

    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        OpenForSelectedEvent("Frm1Attachments")
    End Sub

    ''' <summary>
    ''' Sets the event globals for the selected row and opens the named screen for it.
    ''' </summary>
    Private Sub OpenForSelectedEvent(screen As String)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' With nothing selected the method stops here with a message and leaves the globals
        ' unchanged.
        If dgvEvents.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an event"
            Exit Sub
        End If
        ' With several rows selected, only the first in SelectedRows is used.
        g_eventID = CLng(dgvEvents.SelectedRows(0).Cells(0).Value)
        ' setEventGlobals is called after g_eventID is set, so the event globals match the chosen
        ' row.
        eventsDB.setEventGlobals()
        ' People, record and mode are reset so the opened screen starts from this event alone,
        ' with no person or record from an earlier visit.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_recordID = 0
        g_mode = "edit"
        g_requestingForm = Me.Name
        g_navChoice = screen
        forwardNav(g_navChoice)
    End Sub

End Class
