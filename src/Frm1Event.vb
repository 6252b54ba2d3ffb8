''' <summary>
''' Adds, edits or deletes one event (g_mode "addNew" or "edit", the event in g_eventID). Returns
''' to Frm1Events with g_message.
''' </summary>
Public Class Frm1Event
    ''' <summary>
    ''' Snapshot of g_requestingForm taken in SetFormCommonCode at load.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Filled by getEvent in edit mode only; in addNew it stays an empty DataSet.
    ''' </summary>
    Dim dsEvent As New DataSet

    ''' <summary>
    ''' The m_initial fields hold the trimmed values shown right after loading; CheckForFormChanges
    ''' compares the current boxes against them to decide whether closing needs the save prompt.
    ''' </summary>
    Dim m_initialName As String = String.Empty
    ''' <summary>
    ''' SetInitialValues overwrites all four fields during Load, so this default is not what the
    ''' comparison uses.
    ''' </summary>
    Dim m_initialDate As Date = Today.Date
    Dim m_initialLocation As String = String.Empty
    Dim m_initialNotes As String = String.Empty

    Private Sub Frm1Event_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Event"
            SetFormCommonCode()
            ' Any other g_mode value skips both branches, leaving delete enabled and the boxes
            ' empty.
            Select Case g_mode
                Case "addNew"
                    BtnDelete.Enabled = False
                    dtpEventDate.Value = Today.Date
                Case "edit"
                    ' getEvent runs before SetInitialValues, so the loaded record becomes the
                    ' baseline and is not counted as an unsaved change.
                    getEvent()
            End Select
            TxtboxEventName.Select()
            SetInitialValues()
            AcceptButton = BtnSave
        Catch ex As Exception
            ' Any exception from loading, including the database read in getEvent, ends here: it
            ' is logged with its stack trace and the user sees only a generic message.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Event.Frm1Event_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Me.Icon = New Icon(myIcon)
        ' Remove(0, 4) drops the first four characters of the form name, so "Frm1Event" appears in
        ' the caption as "Event".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub getEvent()
        ' The event is read by g_eventID; when no row comes back the boxes stay empty and the date
        ' picker keeps its current value.
        dsEvent = eventsDB.GetAllRecordsEventTable("dtEvents", g_eventID)
        If dsEvent IsNot Nothing AndAlso dsEvent.Tables("dtEvents").Rows.Count > 0 Then
            Dim row As DataRow = dsEvent.Tables("dtEvents").Rows(0)
            TxtboxEventName.Text = TextOf(row, "eventName")
            ' A null date leaves the picker unchanged instead of reaching Convert.ToDateTime.
            If Not IsDBNull(row("eventDate")) Then dtpEventDate.Value = Convert.ToDateTime(row("eventDate"))
            TxtboxLocation.Text = TextOf(row, "location")
            TxtboxCity.Text = TextOf(row, "city")
            TxtboxState.Text = TextOf(row, "state")
            TxtboxZip.Text = TextOf(row, "zip")
            TxtboxLead.Text = TextOf(row, "lead")
            TxtboxContact.Text = TextOf(row, "contact")
            TxtboxPhone.Text = TextOf(row, "phone")
            TxtboxEmail.Text = TextOf(row, "email")
            TxtboxWebsite.Text = TextOf(row, "website")
            TxtboxNotes.Text = TextOf(row, "notes")
        End If
    End Sub

    Private Function TextOf(row As DataRow, column As String) As String
        ' IIf evaluates both arguments, which is harmless here because reading a DBNull cell does
        ' not throw; only the chosen value reaches CStr, so nulls become String.Empty.
        Return CStr(IIf(IsDBNull(row(column)), String.Empty, row(column)))
    End Function

    Private Function ValidData() As Boolean
        ' Two passes over the same check: the first only colors the label red, the second (i = 1)
        ' also sets the message, focuses the box and returns False; a name that is not blank after
        ' trimming resets the label to ControlText and the method returns True.
        For i = 0 To 1
            If TxtboxEventName.Text.Trim.Length = 0 Then
                lblEventName.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Event Name is required"
                    TxtboxEventName.Focus()
                    Return False
                End If
            Else
                lblEventName.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialName = TxtboxEventName.Text.Trim
        m_initialDate = dtpEventDate.Value.Date
        m_initialLocation = TxtboxLocation.Text.Trim
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges() As Boolean
        ' Only name, date, location and notes are compared, each trimmed and the date without its
        ' time; edits to the other boxes alone return False.
        If TxtboxEventName.Text.Trim <> m_initialName Then Return True
        If dtpEventDate.Value.Date <> m_initialDate Then Return True
        If TxtboxLocation.Text.Trim <> m_initialLocation Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True
        Return False
    End Function

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' With changes, Yes goes through BtnSave_Click, which closes the form only when validation
        ' and the database call succeed; No clears g_message and closes; Cancel leaves the form
        ' open.
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim shelterEvent As New cEvent
        shelterEvent.eventName = TxtboxEventName.Text.Trim
        shelterEvent.eventDate = dtpEventDate.Value.Date
        shelterEvent.location = TxtboxLocation.Text.Trim
        shelterEvent.city = TxtboxCity.Text.Trim
        shelterEvent.state = TxtboxState.Text.Trim
        shelterEvent.zip = TxtboxZip.Text.Trim
        shelterEvent.lead = TxtboxLead.Text.Trim
        shelterEvent.contact = TxtboxContact.Text.Trim
        shelterEvent.phone = TxtboxPhone.Text.Trim
        shelterEvent.email = TxtboxEmail.Text.Trim
        shelterEvent.website = TxtboxWebsite.Text.Trim
        shelterEvent.notes = TxtboxNotes.Text.Trim

        ' Any mode other than "addNew" is treated as an update of the row in g_eventID.
        If g_mode = "addNew" Then
            If Not eventsDB.InsertEvent(shelterEvent) Then
                MessageBox.Show("Error occurred during inserting event", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The new event becomes the current one, so the list selects it on return.
            g_eventID = eventsDB.GetTheNewestEventEntered("dtEvents")
            ' The returning list shows this text, e.g. "Spring Gala saved".
            g_message = shelterEvent.eventName & " saved"
        Else
            If Not eventsDB.UpdateEvent(shelterEvent, CInt(g_eventID)) Then
                MessageBox.Show("Error occurred during updating event", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = shelterEvent.eventName & " modified"
        End If
        navigation.backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the event with its personnel rows, sponsorship levels and attachments.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The name is fetched before anything is deleted so it can appear in both the confirmation
        ' and the final message.
        Dim eventName As String = eventsDB.GetEventName("dtEvent", CInt(g_eventID))

        Select Case MessageBox.Show("Confirm Deletion of" & vbCrLf & eventName & vbCrLf & "and all its personnel, sponsorship levels and attachments", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                ' Each personnel row of the event is removed by its own ID, then the event's
                ' sponsorship levels and attachments, and the event row last.
                Dim dsRecs As DataSet = eventsDB.GetEventPersonnelRecs("dtRecs", CInt(g_eventID))
                If dsRecs IsNot Nothing Then
                    For Each row As DataRow In dsRecs.Tables("dtRecs").Rows
                        eventsDB.DeleteEventPersonnel(CInt(row("ID")))
                    Next
                End If
                eventsDB.DeleteEventSponsorshipLevels(g_eventID)
                artifactsDB.DeleteArtifactByEventId(CInt(g_eventID))
                If Not eventsDB.DeleteEvent(g_eventID) Then
                    MessageBox.Show("Error occurred deleting event", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
                ' Doubling ampersands stops a Label from treating & as a mnemonic prefix: an event
                ' named "Food & Fun" yields "Food && Fun Deleted", which displays as "Food & Fun
                ' Deleted".
                g_message = (eventName & " Deleted").Replace("&", "&&")
                ' With g_eventID at 0, no row matches when the events grid reselects the last
                ' event.
                g_eventID = 0
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel
        End Select
    End Sub

End Class
