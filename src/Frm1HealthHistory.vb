''' <summary>
''' Shows one animal's health entries (read-only) and sends the user on to view, edit or delete one,
''' or to its attachments. On load the form copies the animal's label, photo and pending message
''' from shared globals, then fills the grid from healthDB and lays out its columns. The button and
''' grid handlers pass the chosen record through globals (g_recordID, g_type, g_mode,
''' g_requestingForm, g_navChoice) before calling the navigation module, so those globals must be
''' set before forwardNav or backwardNav runs. Delete is the only path that changes data; it then
''' closes this form and leaves its result in g_message.
''' </summary>
Public Class Frm1HealthHistory
    ''' <summary>
    ''' Replaced, not filled, by dgvIndividualHealthEntriesPopulate, and its
    ''' dtIndividualHealthEntries table becomes the grid's data source.
    ''' </summary>
    Dim dsIndividualHealthEntries As New DataSet
    ''' <summary>
    ''' Takes the global requesting form when the form loads.
    ''' </summary>
    Dim m_requestingForm As String = String.empty

    ''' <summary>
    ''' Common setup runs before the grid is filled; an exception in any step skips the rest, is
    ''' logged with its stack trace, and the user sees only a generic message.
    ''' </summary>
    Private Sub Frm1HealthHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Health History"
            SetFormCommonCode()
            dgvIndividualHealthEntriesPopulate()
            BtnClose.Select()
            BtnClose.Focus()
            ' With Close as the accept button, pressing Enter closes the form.
            AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1HealthHistory.Frm1HealthHistory_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        globals.g_formWidth = Me.Width

        lblObjectIdentification.Text = globals.g_animalIdentification
        picboxPhoto.Image = globals.g_animalPhoto
        m_requestingForm = globals.g_requestingForm
        lblMessage.Text = globals.g_message

        Dim myIcon As New Icon(My.Resources.myIcon)
        Me.Icon = myIcon

        ' Drops the first four characters of the form name for the caption, e.g.
        ' "Frm1HealthHistory" becomes "HealthHistory"; a name shorter than four characters would
        ' throw.
        Dim formName As String = Me.Name.Remove(0, 4)
        Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    ''' <summary>
    ''' The grid is bound and its columns set up only when the query returns a table with at least
    ''' one row; a Nothing result or an empty table leaves the grid unbound.
    ''' </summary>
    Private Sub dgvIndividualHealthEntriesPopulate()
        dsIndividualHealthEntries = healthDB.IndividualHealthEntriesPopulate("dtIndividualHealthEntries")
        If Not dsIndividualHealthEntries Is Nothing Then
            If dsIndividualHealthEntries.Tables("dtIndividualHealthEntries").Rows.Count > 0 Then
                Fillgrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each named column must exist in the returned table, since a missing one makes Columns(name)
    ''' return Nothing and the With block throw.
    ''' </summary>
    Private Sub Fillgrid()
        dgvIndividualHealthEntries.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvIndividualHealthEntries
            .DataSource = dsIndividualHealthEntries.Tables("dtIndividualHealthEntries")
        End With

        ' ID is hidden but still read by position: the edit and delete handlers take cell 0 as the
        ' record ID and cell 2 as the entry type, so they rely on the table's column order.
        With dgvIndividualHealthEntries.Columns("ID")
            .Visible = False
        End With

        With dgvIndividualHealthEntries.Columns("actionDate")
            .Width = 70
            .HeaderText = "Date"
        End With

        With dgvIndividualHealthEntries.Columns("type")
            .Width = 80
            .HeaderText = "Type"
        End With

        With dgvIndividualHealthEntries.Columns("kind")
            .Width = 140
            .HeaderText = "Kind"
        End With

        With dgvIndividualHealthEntries.Columns("clinic")
            .Width = 140
            .HeaderText = "Clinic"
        End With

        With dgvIndividualHealthEntries.Columns("notes")
            .Width = 165
            .HeaderText = "Notes"
        End With

        'this clears the default selection
        dgvIndividualHealthEntries.ClearSelection()

    End Sub

    ''' <summary>
    ''' Key handling is delegated to the shared helper, with Close as the only button passed.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any failure to open the guide is reported as an unfinished document.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            Process.Start("https://www.userguide.example/User-Guide-V2/viewing_health_history.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub getHealthEntry()
        g_message = String.Empty

        If dgvIndividualHealthEntries.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an entry"
            Exit Sub
        End If

        If dgvIndividualHealthEntries.SelectedRows.Count = 1 Then
            Dim i As Integer

            For i = 0 To dgvIndividualHealthEntries.RowCount - 1
                If dgvIndividualHealthEntries.Rows(i).Selected Then
                    Exit For
                End If
            Next

            g_recordID = dgvIndividualHealthEntries(0, i).Value
            g_type = dgvIndividualHealthEntries(2, i).Value

            g_fromReminder = False
            g_requestingForm = Me.Name

            Select Case g_type
                Case "Vaccination"
                    g_navChoice = "Frm1Vaccinations"
                Case "Procedure"
                    g_navChoice = "Frm1SingleProcedure"
                Case "SOAP"
                    g_navChoice = "Frm1SOAP"
                Case "Prescription"
                    g_navChoice = "Frm1ViewPrescription"
                Case "Note"
                    g_navChoice = "Frm1HealthNote"
            End Select

            navigation.forwardNav(g_navChoice)

        ElseIf dgvIndividualHealthEntries.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one entry"
        End If

    End Sub

    ''' <summary>
    ''' Tab moves to column 1 of the next row, wrapping from the last row to row 0; with 5 rows and
    ''' the current row at index 4, it goes to row 0. Column 1 is used because column 0 (ID) is
    ''' hidden and cannot be the current cell.
    ''' </summary>
    Private Sub dgvIndividualHealthEntries_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvIndividualHealthEntries.KeyPress
        Dim keyTab As String = vbTab
        ' InStr returns 1 only when the typed character is the tab character.
        If InStr(keyTab, e.KeyChar) = 1 Then
            If dgvIndividualHealthEntries.CurrentRow.Index = dgvIndividualHealthEntries.Rows.Count - 1 Then
                dgvIndividualHealthEntries.CurrentCell = dgvIndividualHealthEntries.Rows(0).Cells(1)
            Else
                dgvIndividualHealthEntries.CurrentCell = dgvIndividualHealthEntries.Rows(dgvIndividualHealthEntries.CurrentRow.Index + 1).Cells(1)
                dgvIndividualHealthEntries.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row acts exactly like the Edit button.
    ''' </summary>
    Private Sub dgvIndividualHealthEntries_DoubleClick(sender As Object, e As EventArgs) Handles dgvIndividualHealthEntries.DoubleClick
        BtnEdit_click(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes the first selected row after confirmation, removes related records for some types,
    ''' then navigates back and closes this form.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        'ensure that one row of the datagrid is selected
        If dgvIndividualHealthEntries.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an entry"
            Exit Sub
        End If

        Dim healthEntryType As String = String.Empty
        ' Unlike Edit, several selected rows are not rejected: the scan stops at the
        ' lowest-indexed selected row.
        For index As Integer = 0 To dgvIndividualHealthEntries.Rows.Count - 1
            If dgvIndividualHealthEntries.Rows(index).Selected Then
                g_recordID = dgvIndividualHealthEntries(0, index).Value
                healthEntryType = dgvIndividualHealthEntries(2, index).Value
                Exit For
            End If
        Next

        ' Any answer other than OK, including closing the dialog, leaves the data untouched.
        Dim selection As DialogResult = MessageBox.Show("Confirm Deletion of " & healthEntryType, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

        If selection <> DialogResult.OK Then
            Exit Sub
        End If

        'ok, proceed with deletion
        Dim reminderID As Integer = g_recordID

        Dim deleted As Boolean = healthDB.DeleteRecord(reminderID)

        ' Related records are deleted only when the main delete reported success.
        Select Case healthEntryType
            Case "Prescription"
                If deleted Then medsDB.DeleteMedPrescriptionRecords()
                ' The message goes to g_message rather than lblMessage because this form closes
                ' straight after.
                g_message = IIf(deleted.Equals(True), g_animalNames(0) & " " & healthEntryType & " and related reminder records deleted", g_animalNames(0) & " Note Not Deleted")
            Case "Vaccination"
                If deleted Then healthDB.DeleteReminderRecords()
                g_message = IIf(deleted.Equals(True), g_animalNames(0) & " " & healthEntryType & " and related reminder records deleted", g_animalNames(0) & " " & healthEntryType & " Not Deleted")
            Case Else
                g_message = IIf(deleted.Equals(True), g_animalNames(0) & " " & healthEntryType & " Deleted", g_animalNames(0) & " Note Not Deleted")
        End Select

        ' Set before backwardNav so the navigation module sees this form as the requester.
        g_requestingForm = Me.Name
        navigation.backwardNav()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the selected entry for editing; exactly one selected row is required, and the entry
    ''' type decides the target form.
    ''' </summary>
    Private Sub BtnEdit_click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' Cleared first so g_recordIDs holds only this entry's ID.
        g_recordIDs.Clear()
        g_message = String.Empty

        'ensure that one row of the datagrid is selected
        If dgvIndividualHealthEntries.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an entry"
            Exit Sub
        End If

        If dgvIndividualHealthEntries.SelectedRows.Count = 1 Then
            Dim i As Integer

            ' With exactly one row selected, the loop stops at that row, so i is its index.
            For i = 0 To dgvIndividualHealthEntries.RowCount - 1
                If dgvIndividualHealthEntries.Rows(i).Selected Then
                    Exit For
                End If
            Next

            g_recordIDs.Add(dgvIndividualHealthEntries(0, i).Value)
            g_recordID = dgvIndividualHealthEntries(0, i).Value
            g_type = dgvIndividualHealthEntries(2, i).Value

            ' Edit mode and the not-from-reminder flag are set before navigating, together with
            ' the record ID and type.
            g_mode = "edit"
            g_fromReminder = False
            g_requestingForm = Me.Name

            Select Case g_type
                Case "Vaccination"
                    g_navChoice = "Frm1SingleVaccination"
                Case "Procedure"
                    g_navChoice = "Frm1SingleProcedure"
                Case "SOAP"
                    g_navChoice = "Frm1SOAP"
                Case "Prescription"
                    g_navChoice = "Frm1ViewPrescription"
                Case "Note"
                    g_navChoice = "Frm1HealthNote"
            End Select

            navigation.forwardNav(g_navChoice)
        ElseIf dgvIndividualHealthEntries.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one entry"
        End If

    End Sub

    ''' <summary>
    ''' Attachments are opened for the animal as a whole; no row needs to be selected.
    ''' </summary>
    Private Sub BtnAttachments_Click(sender As Object, e As EventArgs) Handles BtnAttachments.Click
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        navigation.forwardNav(g_navChoice)
    End Sub


End Class
