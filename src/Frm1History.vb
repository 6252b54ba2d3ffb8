''' <summary>
''' Gathers one person's history into a single date-ordered grid and lets the user open or delete
''' the selected entry. The person is the first entry of g_peopleIDs. On load, an in-memory table
''' gets its columns first. It is then filled in turn from donation, membership, animal milestone,
''' spay/neuter voucher, event role, volunteer and group records. The table is bound to the grid,
''' sorted by date, and its donation rows are totalled. The Type text each loader writes is what the
''' edit and delete handlers later switch on to pick a target form or a delete call, and they hand
''' the chosen record on through shared globals such as g_recordID, g_navChoice and g_milestoneType.
''' </summary>
Public Class Frm1History

    ''' <summary>
    ''' Number of donation-type rows found by GetDonationTotals; it starts at zero for each new form
    ''' instance and is only ever added to.
    ''' </summary>
    Private m_noOfDonations As Integer
    ''' <summary>
    ''' Running sum of the Amount cells of the rows counted in m_noOfDonations.
    ''' </summary>
    Private m_totalOfDonations As Double
    Private m_rowIndicator As Integer = 0
    Private m_animalMilestoneCount As Integer
    Private dsDonations As DataSet = New DataSet
    ''' <summary>
    ''' Holds the membership records for the person after GetMemberships runs; it is replaced, not
    ''' merged, by that call.
    ''' </summary>
    Private dsMemberships As DataSet = New DataSet
    ''' <summary>
    ''' The combined history table: CreateGrid defines its columns, every Get* loader appends to it,
    ''' and FillGrid binds it as the grid's DataSource.
    ''' </summary>
    Private dtTransactions As DataTable = New DataTable
    ''' <summary>
    ''' Copied from the shared g_requestingForm when the form loads.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    ''' <summary>
    ''' The order of steps matters: columns must exist before any loader calls NewRow, the grid must
    ''' be bound before it is sorted, and totals are read from grid cells after binding. An
    ''' exception in any step skips all later steps, is logged with its stack trace, and shows a
    ''' generic message.
    ''' </summary>
    Private Sub Frm1History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "PCO History"

            SetFormCommonCode()
            CreateGrid()
            GetDonations()
            GetMemberships()
            GetAnimalMilestoneTransactions()
            GetSpayNeuterVouchers()
            GetEventsPersonnel()
            GetVolunteer()
            GetGroups()
            FillGrid()
            ' The Date column is typed DateTime, so this sort is chronological rather than
            ' alphabetical on the displayed text.
            dgvTransactions.Sort(dgvTransactions.Columns("Date"), System.ComponentModel.ListSortDirection.Ascending)
            GetDonationTotals()
            ' Selection is applied again after sorting, so that no row is highlighted unless the
            ' grid holds exactly one row.
            SelectRows()

            Me.BtnClose.Focus()
            ' Making BtnClose the AcceptButton lets Enter close the form.
            AcceptButton = Me.BtnClose

        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred:  Frm1History.Frm1History_Load: " & ex.Message() & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the shared globals set by the calling form (photo, identification text, message) into
    ''' this form's controls and records the form width for the layout helpers.
    ''' </summary>
    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        Me.picboxPhoto.Image = g_pcoPhoto
        lblObjectIdentification.Text = g_pcoIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message


        Call CommonHelper.CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        Call CommonHelper.setControlsOne(Me)

        ' Drops the first four characters of the form name, so Frm1History becomes History in the
        ' window title.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call frmKeyDown(e, Me, Me.BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Column names here are the keys the loaders and FillGrid use. Column positions also matter:
    ''' GetDonationTotals, BtnDelete_Click and BtnEdit_Click read cells by index 0 (ID), 2 (Type)
    ''' and 3 (Amount), so inserting or reordering columns would break them.
    ''' </summary>
    Private Sub CreateGrid()
        dtTransactions.Columns.Add("ID", GetType(Integer))
        dtTransactions.Columns.Add("Date", GetType(DateTime))
        dtTransactions.Columns.Add("Type", GetType(String))
        ' Amount is text so it can hold formatted currency from FormatCurrency, or an empty string
        ' for rows with no amount.
        dtTransactions.Columns.Add("Amount", GetType(String))
        dtTransactions.Columns.Add("Animal", GetType(String))
        dtTransactions.Columns.Add("Name", GetType(String))
        ' Only membership rows set this column; every other row leaves it DBNull.
        dtTransactions.Columns.Add("Memb. Exp", GetType(DateTime))
        dtTransactions.Columns.Add("Event Name", GetType(String))
        dtTransactions.Columns.Add("Notes", GetType(String))

    End Sub
    ''' <summary>
    ''' Appends one row of Type "Donation" per donation record. With no records the loop bound is -1
    ''' and nothing is added.
    ''' </summary>
    Private Sub GetDonations()
        Dim dsDonations As DataSet = donationsDB.GetDonationRecords("dtDonationRecords", g_peopleIDs(0))
        For row As Integer = 0 To dsDonations.Tables("dtDonationRecords").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsDonations.Tables("dtDonationRecords").Rows(row).Item("ID")
            ' The short date string is parsed back into the DateTime column, so any time of day in
            ' the source is dropped before sorting.
            newRow.Item("Date") = Convert.ToDateTime(dsDonations.Tables("dtDonationRecords").Rows(row).Item("donationDate")).ToShortDateString
            newRow.Item("Type") = "Donation"
            ' FormatCurrency renders the amount in the current culture's currency form, for
            ' example 25 becomes $25.00 under a US culture.
            newRow.Item("Amount") = FormatCurrency(dsDonations.Tables("dtDonationRecords").Rows(row).Item("amount"))
            newRow.Item("Animal") = String.Empty
            newRow.Item("Name") = String.Empty
            newRow.Item("Event Name") = String.Empty
            newRow.Item("Notes") = dsDonations.Tables("dtDonationRecords").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)

        Next
    End Sub
    ''' <summary>
    ''' Appends one row of Type "Membership" per record. This loader skips the loop when the query
    ''' returns Nothing.
    ''' </summary>
    Private Sub GetMemberships()
        dsMemberships = membershipDB.GetRecordsForProfile("dtMembershipDetailRecords", g_peopleIDs(0))

        If Not dsMemberships Is Nothing Then
            For row As Integer = 0 To dsMemberships.Tables("dtMembershipDetailRecords").Rows.Count - 1
                Dim newRow As DataRow = dtTransactions.NewRow
                newRow.Item("ID") = dsMemberships.Tables("dtMembershipDetailRecords").Rows(row).Item("ID")
                newRow.Item("Date") = Convert.ToDateTime(dsMemberships.Tables("dtMembershipDetailRecords").Rows(row).Item("receivedDate")).ToShortDateString
                newRow.Item("Type") = "Membership"
                newRow.Item("Amount") = FormatCurrency(dsMemberships.Tables("dtMembershipDetailRecords").Rows(row).Item("amount"))
                newRow.Item("Animal") = String.Empty
                newRow.Item("Name") = String.Empty
                ' The expiration date fills the Memb. Exp column, which no other row type uses.
                newRow.Item("Memb. Exp") = Convert.ToDateTime(dsMemberships.Tables("dtMembershipDetailRecords").Rows(row).Item("expirationDate")).ToShortDateString
                newRow.Item("Event Name") = String.Empty
                newRow.Item("Notes") = dsMemberships.Tables("dtMembershipDetailRecords").Rows(row).Item("notes")

                dtTransactions.Rows.Add(newRow)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Appends one row per animal milestone, with the animal and its name filled in.
    ''' </summary>
    Private Sub GetAnimalMilestoneTransactions()
        Dim dsMilestones As DataSet = animalMilestoneDB.GetRecordsForProfile("dtMilestones", g_peopleIDs(0))

        For row As Integer = 0 To dsMilestones.Tables("dtMilestones").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsMilestones.Tables("dtMilestones").Rows(row).Item("ID")
            newRow.Item("Date") = Convert.ToDateTime(dsMilestones.Tables("dtMilestones").Rows(row).Item("milestoneDate")).ToShortDateString
            ' A milestone of type Intake is shown as Surrender. BtnDelete_Click refuses to delete
            ' that label, and BtnEdit_Click routes it to the milestone detail form.
            If dsMilestones.Tables("dtMilestones").Rows(row).Item("milestoneType") = "Intake" Then
                newRow.Item("Type") = "Surrender"
            Else
                newRow.Item("Type") = dsMilestones.Tables("dtMilestones").Rows(row).Item("milestoneType")
            End If

            newRow.Item("Amount") = FormatCurrency(dsMilestones.Tables("dtMilestones").Rows(row).Item("amount"))
            newRow.Item("Animal") = dsMilestones.Tables("dtMilestones").Rows(row).Item("animal")
            newRow.Item("Name") = dsMilestones.Tables("dtMilestones").Rows(row).Item("animalName")
            newRow.Item("Event Name") = String.Empty
            newRow.Item("Notes") = dsMilestones.Tables("dtMilestones").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)

        Next
    End Sub
    ''' <summary>
    ''' Appends one row per event role held by the person. The role "Donor" is shown as "Event
    ''' Donation", which GetDonationTotals counts. Other roles appear under their own names, which
    ''' the edit and delete handlers match against fixed lists.
    ''' </summary>
    Private Sub GetEventsPersonnel()
        Dim dsEventPersonnel As DataSet = eventsDB.GetRecordsForProfile("dtEventPersonnelRecords", g_peopleIDs(0))
        For row As Integer = 0 To dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("ID")
            newRow.Item("Date") = Convert.ToDateTime(dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("donationDate")).ToShortDateString
            If dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("role") = "Donor" Then
                newRow.Item("Type") = "Event Donation"
            Else
                newRow.Item("Type") = dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("role")
            End If
            newRow.Item("Amount") = FormatCurrency(dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("amount"))
            newRow.Item("Animal") = String.Empty
            newRow.Item("Name") = String.Empty
            newRow.Item("Event Name") = dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("eventName")
            newRow.Item("Notes") = dsEventPersonnel.Tables("dtEventPersonnelRecords").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)
        Next
    End Sub
    ''' <summary>
    ''' The full voucher list is fetched only to test for Nothing. If it is Nothing, no voucher rows
    ''' are added and the profile-specific query below is not run.
    ''' </summary>
    Private Sub GetSpayNeuterVouchers()
        Dim dsAllVouchers As DataSet = voucherDB.GetAllVouchers("dtVouchers")
        If dsAllVouchers Is Nothing Then
            Exit Sub
        End If

        Dim dsVouchers As DataSet = voucherDB.GetSNVoucherTransactionsForProfile("dtVouchers", g_peopleIDs(0))
        ' Each voucher row carries the animal and pet name, and its date comes from sentDate.
        For row As Integer = 0 To dsVouchers.Tables("dtVouchers").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsVouchers.Tables("dtVouchers").Rows(row).Item("ID")
            newRow.Item("Date") = Convert.ToDateTime(dsVouchers.Tables("dtVouchers").Rows(row).Item("sentDate")).ToShortDateString
            newRow.Item("Type") = "S/N Voucher"
            newRow.Item("Amount") = FormatCurrency(dsVouchers.Tables("dtVouchers").Rows(row).Item("amount"))

            newRow.Item("Animal") = dsVouchers.Tables("dtVouchers").Rows(row).Item("animal")
            newRow.Item("Name") = dsVouchers.Tables("dtVouchers").Rows(row).Item("petsName")
            newRow.Item("Event Name") = String.Empty
            newRow.Item("Notes") = dsVouchers.Tables("dtVouchers").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)

        Next
    End Sub
    ''' <summary>
    ''' Appends one row of Type "Volunteer" per volunteer record. The Amount is left empty, and that
    ''' type is not counted in the donation totals.
    ''' </summary>
    Private Sub GetVolunteer()

        Dim dsVolunteer As DataSet = volunteerDB.GetVolunteer("dtVolunteer", g_peopleIDs(0))

        For row As Integer = 0 To dsVolunteer.Tables("dtVolunteer").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsVolunteer.Tables("dtVolunteer").Rows(row).Item("ID")
            newRow.Item("Date") = Convert.ToDateTime(dsVolunteer.Tables("dtVolunteer").Rows(row).Item("dateActive")).ToShortDateString
            newRow.Item("Type") = "Volunteer"
            newRow.Item("Amount") = String.Empty
            newRow.Item("Animal") = String.Empty
            newRow.Item("Name") = String.Empty
            newRow.Item("Event Name") = String.Empty
            newRow.Item("Notes") = dsVolunteer.Tables("dtVolunteer").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)

        Next
    End Sub
    ''' <summary>
    ''' Appends one row per group membership change, with the date taken from actionDate.
    ''' </summary>
    Private Sub GetGroups()
        Dim dsGroups As DataSet = groupsDB.GetGroupsForProfile("dtGroupsForProfile", g_peopleIDs(0))

        For row As Integer = 0 To dsGroups.Tables("dtGroupsForProfile").Rows.Count - 1
            Dim newRow As DataRow = dtTransactions.NewRow
            newRow.Item("ID") = dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("ID")
            newRow.Item("Date") = Convert.ToDateTime(dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("actionDate")).ToShortDateString
            ' A true active flag becomes "Joined Group" and a false one becomes "Left Group". Both
            ' labels send edits to the group member form and block deletion here.
            If dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("active") Then
                newRow.Item("Type") = "Joined Group"
            Else
                newRow.Item("Type") = "Left Group"
            End If
            newRow.Item("Amount") = String.Empty
            newRow.Item("Animal") = String.Empty
            newRow.Item("Name") = String.Empty
            newRow.Item("Event Name") = String.Empty
            ' Notes combine the group name, the position and the record's notes, for example
            ' Board, Treasurer and a note give "Board Treasurer.  note".
            newRow.Item("Notes") = dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("groupName") & " " & dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("positionInGroup") & ".  " & dsGroups.Tables("dtGroupsForProfile").Rows(row).Item("notes")

            dtTransactions.Rows.Add(newRow)

        Next
    End Sub

    ''' <summary>
    ''' Binds the combined table and sets the header font, widths and captions. Widths are in
    ''' pixels. Notes keeps the grid's default width.
    ''' </summary>
    Private Sub FillGrid()
        Me.dgvTransactions.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvTransactions
            .DataSource = dtTransactions
        End With

        With dgvTransactions.Columns("ID")
            ' ID is hidden, but it stays at column index 0, where the edit and delete handlers
            ' read the source record's ID.
            .Visible = False
        End With

        With dgvTransactions.Columns("Date")
            .Width = 80
            .HeaderText = "Date"
        End With

        With dgvTransactions.Columns("Type")
            .Width = 100
            .HeaderText = "Type"
        End With

        With dgvTransactions.Columns("Amount")
            .Width = 85
            .HeaderText = "Amount"
        End With

        With dgvTransactions.Columns("Animal")
            .Width = 50
            .HeaderText = "Animal"
        End With

        With dgvTransactions.Columns("Name")
            .Width = 110
            .HeaderText = "Name"
        End With

        With dgvTransactions.Columns("Memb. Exp")
            .Width = 75
            .HeaderText = "Memb. Exp"
        End With


        With dgvTransactions.Columns("Event Name")
            .Width = 110
            .HeaderText = "Event"
        End With

        With dgvTransactions.Columns("Notes")
            .HeaderText = "Notes"
        End With

        ' With no rows there is nothing to select, so SelectRows is skipped.
        If dgvTransactions.Rows.Count > 0 Then
            SelectRows()
        End If
    End Sub
    ''' <summary>
    ''' Clears any automatic selection. When the grid holds exactly one row, that row is selected so
    ''' Edit and Delete can act on it at once; with more rows the user must choose.
    ''' </summary>
    Private Sub SelectRows()
        dgvTransactions.ClearSelection()
        If dgvTransactions.Rows.Count = 1 Then
            dgvTransactions.Rows(0).Selected = True
        End If
    End Sub
    Private Function ValidData() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Counts every row whose Type cell is Event Donation, Donation or Supplier, and adds its
    ''' Amount cell to the total. For example, donations of 25 and 100 plus a supplier row of 10
    ''' give a count of 3 and a total of 135. The fields are not reset here, so the figures hold for
    ''' a single call per form instance.
    ''' </summary>
    Private Sub GetDonationTotals()

        For row As Integer = 0 To dgvTransactions.Rows.Count - 1
            Dim type As Object = dgvTransactions.Item(2, row).Value
            If type = "Event Donation" OrElse
                type = "Donation" OrElse
                type = "Supplier" Then

                m_noOfDonations = m_noOfDonations + 1
                m_totalOfDonations += dgvTransactions.Item(3, row).Value
            End If


        Next
        ' Passing 0 shows whole currency units, so a total of 135.6 is displayed as $136 under a
        ' US culture.
        lblDonationTotal.Text = FormatCurrency(m_totalOfDonations, 0)
        ' The "#,0" format groups thousands, so 1234 shows as 1,234, and no donations show as 0.
        lblDonationCount.Text = Format(m_noOfDonations, "#,0")
    End Sub

    ''' <summary>
    ''' Puts the selected cells on the clipboard in the grid's clipboard format and reports the
    ''' result in lblMessage.
    ''' </summary>
    Private Sub CopySelection()
        If dgvTransactions.SelectedCells.Count > 0 Then
            Try
                If dgvTransactions.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(dgvTransactions.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' An ExternalException here means the clipboard could not be opened, for example
                ' because another process holds it.
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If

    End Sub

    Private Function CheckForFormChanges()
        Return False

    End Function
    ''' <summary>
    ''' The save prompt appears only when CheckForFormChanges reports changes. Yes hands off to
    ''' BtnSave_Click, No clears g_message and closes, and Cancel leaves the form open. Otherwise
    ''' the form closes at once.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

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
    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        Me.lblMessage.Text = String.Empty

        If Not ValidData() Then       '----- error with validate procedure; leave here
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Clears both message holders, then asks the shell to open the help page in the default
    ''' browser. Any failure to launch shows a fallback message instead.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            System.Diagnostics.Process.Start("https://help.example/User-Guide-V2/viewing_and_managing_pco_history.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
    ''' <summary>
    ''' Double-clicking the grid does the same as pressing Edit for the selected row.
    ''' </summary>
    Private Sub DgvTransactions_DoubleClick(sender As Object, e As EventArgs) Handles dgvTransactions.DoubleClick

        BtnEdit_Click(sender, e)

    End Sub
    Private Sub DgvTransactions_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvTransactions.KeyPress

        Const keyTab As String = vbTab

        If InStr(keyTab, e.KeyChar) = 1 Then        '--- force tab to go to first cell in next row 
            ' Tab on the last row wraps to the first row. Cells(1) is the Date column, the first
            ' visible one, since ID at index 0 is hidden.
            If dgvTransactions.CurrentRow.Index = dgvTransactions.Rows.Count - 1 Then
                dgvTransactions.CurrentCell = dgvTransactions.Rows(0).Cells(1)
            Else
                dgvTransactions.CurrentCell = dgvTransactions.Rows(dgvTransactions.CurrentRow.Index + 1).Cells(1)
                ' After moving, the new current row is marked selected, so Edit and Delete act on
                ' the row the user tabbed to.
                dgvTransactions.CurrentRow.Selected = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes the one selected history entry after a type-specific confirmation. On success it
    ''' clears the shared selection state, navigates back and closes this form, leaving the result
    ''' text in g_message.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Dim typeSelected As String = String.Empty

        ' Exactly one selected row is required; zero or several rows stop here with a message.
        If dgvTransactions.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select a transaction"
            Exit Sub
        ElseIf dgvTransactions.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one transaction"
            Exit Sub
        End If

        '--- get selected transaction from highlighted row; if multiple rows selected, display message and get out

        For row As Integer = 0 To dgvTransactions.Rows.Count - 1             '-----  ----  cycle thru rows
            If dgvTransactions.Rows(row).Selected = True Then                '-----  ----  see if row is selected
                ' Surrender rows are relabelled Intake milestones, and removing them is left to
                ' deleting the animal itself.
                If dgvTransactions.Item(2, row).Value = "Surrender" Then
                    lblMessage.Text = "You cannot delete surrender milestones; you must delete the animal"
                    Exit Sub
                Else
                    typeSelected = dgvTransactions.Item(2, row).Value
                    ' Reads the hidden ID column, which holds the source record's ID for whatever
                    ' type the row is.
                    g_recordID = dgvTransactions.Item(0, row).Value
                    Exit For
                End If

            End If
        Next
        Dim result As DialogResult
        Dim success As Boolean

        Select Case typeSelected
            Case "Donation"
                result = MessageBox.Show("Confirm Deletion of donation", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If result = DialogResult.OK Then     '-----  ----- yes
                    success = donationsDB.DeleteDonation(g_recordID)
                    If success Then g_message = "Donation Deleted" Else g_message = "Donation not deleted"
                Else        '-----  ---- no
                    Exit Sub
                End If
            ' Milestone deletion looks up the animal behind the milestone and records it in
            ' g_animalIDs. It asks CanDeleteMilestone before offering the confirmation; when that
            ' check fails the user gets an explanation and nothing is deleted.
            Case "Adoption", "Adoption Return", "Foster", "Foster Return"
                g_milestoneType = typeSelected
                Dim dsAnimalMilestone As DataSet = animalMilestoneDB.GetInfoForPeopleMilestoneDetail("dtAnimalMilestoneRec", g_recordID)
                g_animalID = dsAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0).Item("ID") '---- get the animalID to check if the milestone can be deleted; and after deletion update the animal record if necessary
                g_animalIDs.Add(g_animalID)
                If animalMilestoneDB.CanDeleteMilestone(g_animalID, g_milestoneType, g_recordID) Then
                    result = MessageBox.Show("Delete this animal milestone?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Else
                    MessageBox.Show("Deletion of this record is not allowed; only the last animal milestone can be deleted")
                    Exit Sub
                End If

                If result = DialogResult.OK Then     '-----  ----- yes
                    success = animalMilestoneDB.DeleteAnimalMilestone(g_recordID)
                    ' Builds messages such as "Adoption deleted" or "Adoption not deleted". The
                    ' animal record update then runs with g_animalID and g_milestoneType still set
                    ' from above.
                    g_message = typeSelected & IIf(success, " deleted", " not deleted")
                    success = animalMilestoneDB.updateAnimalRecordAfterCUDMilestone()
                Else        '-----  ---- no
                    Exit Sub
                End If
            ' Event role rows, including "Event Donation", which is how the Donor role is
            ' displayed, are deleted through the event personnel record.
            Case "Attendee", "Auction Winner", "Prize Winner", "Event Donation", "Other", "Event Volunteer", "Supplier", "Vendor"       '----- event personnel
                result = MessageBox.Show("Delete this connection to event?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If result = DialogResult.OK Then     '-----  ----- yes
                    success = eventsDB.DeleteEventPersonnel(g_recordID)
                    g_message = typeSelected & IIf(success, " deleted", " not deleted")
                Else        '-----  ---- no
                    Exit Sub
                End If
            Case "S/N Voucher"
                result = MessageBox.Show("Delete this voucher?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If result = DialogResult.OK Then     '-----  ----- yes
                    success = voucherDB.deleteVoucher(g_recordID)
                    g_message = typeSelected & IIf(success, " deleted", " not deleted")
                Else        '-----  ---- no
                    Exit Sub
                End If
            Case "Membership"
                result = MessageBox.Show("Delete this membership?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If result = DialogResult.OK Then     '-----  ----- yes
                    success = membershipDB.DeleteMembership(g_recordID)
                    ' The membership master record is updated right after the delete call,
                    ' whatever the delete returned.
                    cMemberShip.updateTheMasterRecord()
                    g_message = typeSelected & IIf(success, " deleted", " not deleted")
                Else        '-----  ---- no
                    Exit Sub
                End If
            Case "Joined Group", "Left Group"
                lblMessage.Text = "Please handle in the Groups module"
                Exit Sub
            ' Any other type only gets a message, for example "Volunteer cannot be deleted here".
            Case Else
                lblMessage.Text = typeSelected & " cannot be deleted here"
                Exit Sub

        End Select
        ' Reached only after a confirmed delete, since every other branch exits earlier.
        g_recordID = Nothing
        g_rowNumbers.Clear()
        backwardNav()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the editor for the one selected row. It puts the form into edit mode, stores the row
    ''' index and record ID in the shared globals, and sets g_requestingForm to this form. The row's
    ''' Type text then picks the target form.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_mode = "edit"
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty
        g_rowNumbers.Clear()
        If dgvTransactions.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a row"
            Exit Sub
        ElseIf dgvTransactions.SelectedRows.Count = 1 Then
            Dim row As Integer = 0          '-----  ----  cycle thru rows
            For row = 0 To dgvTransactions.Rows.Count - 1             '-----  ----  cycle thru rows
                If dgvTransactions.Rows(row).Selected = True Then                '-----  ----  see if row is selected
                    g_rowNumbers.Add(row)
                    g_recordID = dgvTransactions.Item(0, row).Value
                    Exit For
                End If
            Next
            g_requestingForm = Me.Name
            ' After Exit For, row still indexes the selected row, so this reads that row's Type
            ' cell.
            Dim typeRequested As Object = dgvTransactions.Item(2, row).Value      '--- get type from row
            '--- forward nav to pco transaction form
            Select Case typeRequested
                Case "Donation"
                    g_navChoice = "Frm1Donation"
                    Call forwardNav(g_navChoice)
                Case "Membership"
                    g_navChoice = "Frm1MembershipDetails"
                    Call forwardNav(g_navChoice)
                Case "Attendee"
                    ' Event-related edits need the event ID, which is looked up from the personnel
                    ' record ID.
                    g_eventID = eventsDB.GetEventID("dtEventID", g_recordID)
                    g_navChoice = "Frm1EventAttendee"
                    Call forwardNav(g_navChoice)
                Case "Event Donation"
                    g_eventID = eventsDB.GetEventID("dtEventID", g_recordID)
                    g_navChoice = "Frm1EventDonation"
                    Call forwardNav(g_navChoice)
                Case "Vendor", "Supplier", "Other", "Event Volunteer", "Auction Winner", "Prize Winner"
                    ' The role text goes along in g_eventRole so that one form can edit several
                    ' roles.
                    g_eventRole = dgvTransactions.Item(2, row).Value
                    g_eventID = eventsDB.GetEventID("dtEventID", g_recordID)
                    g_navChoice = "Frm1EventOther"
                    Call forwardNav(g_navChoice)
                Case "Adoption Return", "Adoption", "Foster", "Foster Return", "Intake", "Surrender", "Returned to Owner"
                    ' Surrender rows are passed with the label Surrender, not the underlying
                    ' Intake type.
                    g_milestoneType = dgvTransactions.Item(2, row).Value
                    g_navChoice = "Frm1PeopleMilestoneDetail"
                    Call forwardNav(g_navChoice)
                Case "S/N Voucher"
                    g_navChoice = "Frm1Voucher"
                    Call forwardNav(g_navChoice)
                Case "Volunteer"
                    g_navChoice = "Frm1Volunteer"
                    Call forwardNav(g_navChoice)

                Case "Joined Group", "Left Group"
                    g_peopleMode = "edit"
                    g_recordID = dgvTransactions.Item(0, row).Value
                    ' Group rows fetch the member detail record to supply the group name and ID.
                    ' Rows(0) assumes the lookup returns a matching row.
                    Dim dsGroupMember As DataSet = groupsDB.GetMemberDetailRecordByID("dtGroupMember", g_recordID)
                    g_groupName = dsGroupMember.Tables("dtGroupMember").Rows(0).Item("groupName")
                    g_groupID = dsGroupMember.Tables("dtGroupMember").Rows(0).Item("groupID")
                    g_navChoice = "Frm1GroupMember"
                    Call forwardNav(g_navChoice)

            End Select

        Else        '----- more than 1 row selected
            lblMessage.Text = "You may select only one row"
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Opens the attachments form through the shared forward navigation.
    ''' </summary>
    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        g_navChoice = "Frm1Attachments"
        Call forwardNav(g_navChoice)

    End Sub

End Class
