''' <summary>
''' Adds or edits one attendee/participant of the current event (g_eventID) for the person in
''' g_peopleIDs(0), with the sponsor (a donor of the event with a sponsorship level) the attendee
''' comes under. Edit and delete work on the eventsPersonnel row in g_recordID.
''' </summary>
Public Class Frm1EventAttendee
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' For each sponsor combo item: the sponsor's personID and the ID of the sponsoring donation
    ''' row. Item 0 is "No sponsor" (0, 0).
    ''' </summary>
    Private m_sponsorIDs As New List(Of Long)
    ''' <summary>
    ''' GetTheSponsors clears and refills this list, m_sponsorIDs and cmbboxSponsor.Items together,
    ''' so one index addresses the same sponsor in all three.
    ''' </summary>
    Private m_donationRecordIDs As New List(Of Long)

    Private Sub Frm1EventAttendee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Attendee/Participant"
            SetFormCommonCode()
            lblEventName.Text = g_eventName
            ' The event's date is the default donation date; in edit mode GetInfo replaces it with
            ' the stored one.
            dtpDonationDate.Value = g_eventDate
            ' Sponsors must be loaded before GetInfo, which finds the stored sponsor by its
            ' position in m_donationRecordIDs.
            GetTheSponsors()
            If g_mode = "edit" Then
                GetInfo()
            Else
                ' A new record has no row in g_recordID to delete.
                BtnDelete.Enabled = False
            End If
            BtnSave.Focus()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1EventAttendee.Frm1EventAttendee_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' The identification label and photo of the current PCO come from the globals set by the
        ' calling screen.
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName + " - " + myAppVersion + " - " + Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetTheSponsors()
        cmbboxSponsor.Items.Clear()
        m_sponsorIDs.Clear()
        m_donationRecordIDs.Clear()
        cmbboxSponsor.Items.Add("No sponsor")
        m_sponsorIDs.Add(0)
        m_donationRecordIDs.Add(0)
        Dim ds As DataSet = eventsDB.GetEventSponsors("dtEventSponsors", CInt(g_eventID))
        If ds IsNot Nothing Then
            For Each row As DataRow In ds.Tables("dtEventSponsors").Rows
                ' GetEventSponsors marks donors without a sponsorship level as deleted.
                If row.RowState <> DataRowState.Deleted Then
                    ' Item text is "last, first - level", e.g. "Smith, Ann - Gold"; both IDs are
                    ' appended in the same step, so item n keeps its IDs at index n.
                    cmbboxSponsor.Items.Add(row("lastName") & ", " & row("firstName") & " - " & row("sponsorshipLevel"))
                    m_sponsorIDs.Add(CLng(row("personID")))
                    m_donationRecordIDs.Add(CLng(row("ID")))
                End If
            Next
        End If
        ' "No sponsor" is the default, so a record with no matching sponsor saves sponsor 0 and
        ' donation record 0.
        cmbboxSponsor.SelectedIndex = 0
    End Sub

    Private Sub GetInfo()
        Dim ds As DataSet = eventsDB.GetEventPersonnelRecord("dtEventPersonnelRecord", CInt(g_recordID))
        ' Rows(0) is read directly; if the record is missing, the exception is caught by the Load
        ' handler, logged, and reported as a loading error.
        Dim row As DataRow = ds.Tables("dtEventPersonnelRecord").Rows(0)
        dtpDonationDate.Value = CDate(row("donationDate"))
        ' A null or zero amount leaves the box empty, which BtnSave stores as 0 again; 12.5 shows
        ' as "12.50".
        If Not IsDBNull(row("amount")) AndAlso CDec(row("amount")) <> 0 Then
            TxtboxAmount.Text = CDec(row("amount")).ToString("0.00")
        End If
        ' A null electronic flag shows as unchecked.
        chkboxElectronic.Checked = Not IsDBNull(row("electronic")) AndAlso CBool(row("electronic"))
        ' The numeric box throws if the stored count lies outside its Minimum to Maximum range.
        If Not IsDBNull(row("spacesEncumbered")) Then numupdSpaces.Value = CInt(row("spacesEncumbered"))
        TxtboxNotes.Text = CStr(IIf(IsDBNull(row("notes")), String.Empty, row("notes")))

        ' The sponsoring donation row is looked up and selected in the sponsor list.
        Dim sponsorID As Integer = CInt(IIf(IsDBNull(row("sponsor")), 0, row("sponsor")))
        Dim donationRecordID As Integer = CInt(IIf(IsDBNull(row("donationRecordID")), 0, row("donationRecordID")))
        If sponsorID > 0 Then
            Dim dsSponsor As DataSet = eventsDB.GetEventSponsorRecord("dtEventSponsorRecord", sponsorID, donationRecordID, CInt(g_eventID))
            If dsSponsor IsNot Nothing AndAlso dsSponsor.Tables("dtEventSponsorRecord").Rows.Count > 0 Then
                Dim index As Integer = m_donationRecordIDs.IndexOf(CLng(dsSponsor.Tables("dtEventSponsorRecord").Rows(0)("eventsPersonnelID")))
                ' IndexOf returns -1 when the donation row is not among the loaded sponsors and 0
                ' only for "No sponsor"; in both cases the selection stays on "No sponsor".
                If index > 0 Then cmbboxSponsor.SelectedIndex = index
            End If
        End If
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        For i As Integer = 0 To 1
            ' An empty box passes, "25" or "12.50" passes, and "abc" turns the label red and, on
            ' the second pass, sets the message and focus.
            If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
                lblAmount.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Amount is not numeric"
                    TxtboxAmount.Focus()
                    Return False
                End If
            Else
                lblAmount.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        Dim attendee As New cEventPersonnel
        attendee.role = "Attendee"
        attendee.eventID = g_eventID
        ' The attendee is the first entry of g_peopleIDs.
        attendee.personID = CLng(g_peopleIDs(0))
        attendee.donationDate = dtpDonationDate.Value.Date
        If TxtboxAmount.Text.Trim = String.Empty Then
            attendee.amount = 0
        Else
            attendee.amount = CDec(TxtboxAmount.Text)
        End If
        attendee.electronic = chkboxElectronic.Checked
        attendee.spacesEncumbered = CInt(numupdSpaces.Value)
        ' The combo index picks the matching entries from both parallel lists; with "No sponsor"
        ' chosen both are 0.
        attendee.sponsor = m_sponsorIDs(cmbboxSponsor.SelectedIndex)
        attendee.donationRecordID = m_donationRecordIDs(cmbboxSponsor.SelectedIndex)
        attendee.notes = TxtboxNotes.Text.Trim

        If g_mode = "addNew" Then
            If Not eventsDB.InsertEventPersonnel(attendee) Then
                MessageBox.Show("Error occurred during inserting attendee", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' g_peopleNames(0) pairs with g_peopleIDs(0), giving e.g. "Ann Smith as Attendee
            ' saved".
            g_message = g_peopleNames(0) & " as Attendee saved"
        Else
            ' UpdateEventAttendee updates the row in g_recordID.
            If Not eventsDB.UpdateEventAttendee(attendee) Then
                MessageBox.Show("Error occurred during updating of this attendee", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = g_peopleNames(0) & " as Attendee modified"
        End If
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Select Case MessageBox.Show("Confirm Deletion", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                ' Deletion works on g_recordID alone; the form closes only when it succeeds,
                ' otherwise it stays open after the error box.
                If Not eventsDB.DeleteEventPersonnel(CInt(g_recordID)) Then
                    MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                Else
                    g_message = g_peopleNames(0) & " event personnel record deleted"
                    navigation.backwardNav()
                    Me.Close()
                End If
            Case DialogResult.Cancel
        End Select
    End Sub

End Class
