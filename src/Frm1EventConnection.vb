''' <summary>
''' Connects the one PCO chosen in Frm1People (g_peopleIDs(0), PCO globals set) to an event: pick
''' the event, then the role, which opens that role's screen for the event.
''' </summary>
Public Class Frm1EventConnection
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The row order of dsEvents is the item order of lstboxEvents.
    ''' </summary>
    Private dsEvents As New DataSet

    Private Sub Frm1EventConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Connect PCO to Event"
            SetFormCommonCode()
            GetTheEventList()
            BtnClose.Select()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1EventConnection.Frm1EventConnection_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetTheEventList()
        ' The list box is filled in the DataSet's row order, so a list index is also a row index
        ' in dsEvents.
        dsEvents = eventsDB.GetTheEventList("dtEvents")
        If dsEvents IsNot Nothing Then
            For i = 0 To dsEvents.Tables("dtEvents").Rows.Count - 1
                lstboxEvents.Items.Add(dsEvents.Tables("dtEvents").Rows(i).Item("eventName"))
            Next
        End If
        ' With exactly one event it is preselected, so the user can go straight to choosing a
        ' role.
        If lstboxEvents.Items.Count = 1 Then lstboxEvents.SetSelected(0, True)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged
        ' Resetting the combo to -1 raises this handler again; this guard makes that second call
        ' do nothing.
        If CmbboxNav.SelectedIndex < 0 Then Exit Sub
        Dim choice As String = CStr(CmbboxNav.SelectedItem)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If lstboxEvents.SelectedIndex < 0 Then
            lblMessage.Text = "You must select an event"
            ' Clearing the choice makes the user pick the role again once an event is chosen.
            CmbboxNav.SelectedIndex = -1
            Exit Sub
        End If
        ' The list index is used as the row index to read the event's ID.
        g_eventID = CLng(dsEvents.Tables("dtEvents").Rows(lstboxEvents.SelectedIndex).Item("ID"))
        ' setEventGlobals runs after g_eventID is set so it works on the chosen event.
        eventsDB.setEventGlobals()
        Select Case choice
            Case "Record Donation*"
                g_eventRole = "Donor"
                g_navChoice = "Frm1EventDonation"
            Case "Make Attendee/Participant*"
                g_eventRole = "Attendee"
                g_navChoice = "Frm1EventAttendee"
            Case "Other Contributor*"
                g_eventRole = "Other"
                g_navChoice = "Frm1EventOther"
        End Select
        ' The role screen opens to add a new record, with no existing record in g_recordID.
        g_mode = "addNew"
        g_recordID = 0
        g_requestingForm = Me.Name
        forwardNav(g_navChoice)
        ' Resetting after navigation lets the same role be chosen again for another event.
        CmbboxNav.SelectedIndex = -1
    End Sub

End Class
