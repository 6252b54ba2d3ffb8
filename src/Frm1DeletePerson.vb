''' <summary>
''' Deletes the PCO in g_peopleIDs(0) whose records (counted by checkForAssociatedPeopleRecords)
''' must not be lost: the user picks another PCO in the grid, every record moves to that PCO, and
''' then the PCO is deleted. Returns to g_requestingForm through g_message and backwardNav.
''' </summary>
Public Class Frm1DeletePerson
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the PCOs that can receive the records; gridFilter filters this table as the user types
    ''' a last name.
    ''' </summary>
    Private dsPeople As New DataSet
    ''' <summary>
    ''' Stays empty if the person lookup returns no row.
    ''' </summary>
    Private m_deletingName As String = String.Empty

    Private Sub Frm1DeletePerson_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Delete Person, Company, or Organization"
            SetFormCommonCode()
            ' The counts come from globals filled before this form opened; nothing is queried
            ' here.
            ShowRecordCounts()
            Dim dsPerson As DataSet = peopleDB.GetPersonalInfo("dtPerson", CInt(g_peopleIDs(0)))
            If dsPerson IsNot Nothing AndAlso dsPerson.Tables("dtPerson").Rows.Count > 0 Then
                ' Trim removes the lone space left when the first name is empty, so only the last
                ' name remains.
                m_deletingName = (dsPerson.Tables("dtPerson").Rows(0)("firstName").ToString & " " & dsPerson.Tables("dtPerson").Rows(0)("lastName").ToString).Trim
            End If
            GetThePeopleList()
            TxtboxLastName.Select()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1DeletePerson.Frm1DeletePerson_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1DeletePerson" becomes "DeletePerson" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub ShowRecordCounts()
        ' Each count is shown on its own line, in the same group order as the transfers in
        ' BtnDelete_Click.
        lblRecords.Text = "Records of this PCO:" & vbCrLf &
            "Donations: " & g_donationRecordsCount & vbCrLf &
            "Animal milestones: " & g_animalRecordsCount & vbCrLf &
            "Memberships: " & g_membershipRecordsCount & vbCrLf &
            "Event personnel: " & g_eventPersonnelRecordsCount & vbCrLf &
            "Volunteer: " & g_volunteerRecordsCount & vbCrLf &
            "Group members: " & g_groupMemberRecordsCount & vbCrLf &
            "Vouchers: " & g_voucherRecordsCount
    End Sub

    ''' <summary>
    ''' Every PCO of the rescue except the one being deleted can receive the records.
    ''' </summary>
    Private Sub GetThePeopleList()
        dsPeople = peopleDB.GetPeople("dtPeople")
        If dsPeople Is Nothing Then Exit Sub
        For Each row As DataRow In dsPeople.Tables("dtPeople").Rows
            ' IDs are compared as strings. Delete on a row loaded from the database only marks it
            ' as deleted, so the loop can go on through the rows.
            If row("ID").ToString = g_peopleIDs(0) Then row.Delete()
        Next
        ' AcceptChanges removes the rows marked as deleted, so neither the grid nor the filter
        ' ever sees the PCO being deleted.
        dsPeople.Tables("dtPeople").AcceptChanges()

        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        DgvPeople.DataSource = dsPeople.Tables("dtPeople")
        ' Hidden, but BtnDelete_Click reads it to identify the receiver.
        DgvPeople.Columns("ID").Visible = False
        DgvPeople.Columns("lastName").HeaderText = "Last Name"
        DgvPeople.Columns("firstName").HeaderText = "First Name"
        DgvPeople.Columns("street").HeaderText = "Street"
        DgvPeople.Columns("street2").HeaderText = "Street2"
        DgvPeople.Columns("city").HeaderText = "City"
        DgvPeople.Columns("state").HeaderText = "State"
        DgvPeople.Columns("zip").HeaderText = "Zip"
        DgvPeople.Columns("phone").HeaderText = "Phone"
        DgvPeople.Columns("email").HeaderText = "Email"
        DgvPeople.Columns("mailList").HeaderText = "Mail List"
        DgvPeople.Columns("notes").HeaderText = "Notes"
        ' No receiver starts out selected, so the user must pick one.
        DgvPeople.ClearSelection()
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Exactly one receiver is needed; zero or several stop here.
        If DgvPeople.SelectedRows.Count <> 1 Then
            lblMessage.Text = "Please select the PCO to receive the records"
            Exit Sub
        End If

        ' Taken before g_peopleIDs is replaced further down.
        Dim deletingID As Integer = CInt(g_peopleIDs(0))
        Dim receiver As New cPeople
        receiver.ID = CInt(DgvPeople.SelectedRows(0).Cells("ID").Value)
        receiver.lastName = CStr(DgvPeople.SelectedRows(0).Cells("lastName").Value)
        ' ToString turns a null first name into an empty string.
        receiver.firstName = DgvPeople.SelectedRows(0).Cells("firstName").Value.ToString

        Dim answer As DialogResult = MessageBox.Show("Move the records to " & receiver.firstName & " " & receiver.lastName &
            " and delete " & m_deletingName & "?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If answer <> DialogResult.OK Then Exit Sub

        ' AndAlso runs each transfer only if all earlier ones returned True, so the chain stops at
        ' the first failure.
        Dim success As Boolean = animalsDB.TransferAnimalRecord(receiver, deletingID) AndAlso
            animalMilestoneDB.TransferAnimalMilestones(receiver, deletingID) AndAlso
            donationsDB.TransferDonations(receiver, deletingID) AndAlso
            eventsDB.TransferEventPersonnelRecords(receiver, deletingID) AndAlso
            eventsDB.TransferEventPersonnelSponsorships(receiver, deletingID) AndAlso
            groupsDB.TransferGroupRecords(receiver, deletingID) AndAlso
            TransferMemberships(receiver.ID, deletingID) AndAlso
            volunteerDB.TransferVolunteerRecords(receiver, deletingID) AndAlso
            volunteerDB.TransferVolunteerInterestRecords(receiver, deletingID) AndAlso
            voucherDB.transferSpayNeuterVouchers(receiver, deletingID)
        ' On any failed transfer the PCO is not deleted.
        If Not success Then
            MessageBox.Show("Error occurred moving the records", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Reached only after every transfer has succeeded.
        If Not peopleDB.DeletePerson() Then
            MessageBox.Show("Error occurred on delete record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        g_message = m_deletingName & " Deleted; records moved to " & receiver.firstName & " " & receiver.lastName
        ' The receiving PCO becomes the selection the requester shows.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_peopleIDs.Add(CStr(receiver.ID))
        g_peopleNames.Add(receiver.lastName)
        ' Reset so that no earlier single-person ID is carried back to the requester.
        g_personID = 0
        ' The requester is entered through backwardNav before this form closes.
        backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A receiver with its own membership master keeps it and takes only the detail records; the
    ''' deleted PCO's master goes. Otherwise the master moves along with the details.
    ''' </summary>
    Private Function TransferMemberships(receiverID As Integer, deletingID As Integer) As Boolean
        ' Looks up the receiver's own membership master; the ID is passed as a string.
        Dim dsMaster As DataSet = membershipDB.GetMasterRecord("dtMembershipMasterRecord", CStr(receiverID))
        ' The receiver has a master, so only details move and the deleted PCO's master is removed;
        ' otherwise the branch is skipped and the whole set moves.
        If dsMaster IsNot Nothing AndAlso dsMaster.Tables("dtMembershipMasterRecord").Rows.Count > 0 Then
            Return membershipDB.TransferMembershipDetailRecs(receiverID, deletingID) AndAlso
                membershipDB.DeleteMasterRecord(deletingID)
        End If
        Return membershipDB.TransferMasterAndDetailRecs(deletingID, receiverID)
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing without deleting clears g_message, so the requester shows no leftover message.
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Help for this form only shows a notice.
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
