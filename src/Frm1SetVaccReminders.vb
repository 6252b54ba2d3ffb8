''' <summary>
''' Sets when the selected vaccinations of the animal are due again: on a date, or in a number of
''' days, weeks, months or years from today. A vaccination that already has a pending reminder gets
''' that reminder moved; any other gets a new reminder linked to it.
''' </summary>
Public Class Frm1SetVaccReminders

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Bound to the vaccination grid; Save reads the ID and kind cells of the selected rows.
    ''' </summary>
    Private dsVaccinations As New DataSet

    Private Sub Frm1SetVaccReminders_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Set Vaccination Reminders"
            SetFormCommonCode()
            ' The vaccinations grid is filled before the reminders grid; a Nothing result leaves a
            ' grid empty, and ValidData then finds no selection.
            getVaccinations()
            getReminders()
            BtnSave.Focus()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1SetVaccReminders.Frm1SetVaccReminders_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(My.Resources.myIcon)
        ' Drops the first four characters, so "Frm1SetVaccReminders" becomes "SetVaccReminders".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The animal's completed vaccinations, oldest first.
    ''' </summary>
    Private Sub getVaccinations()
        dsVaccinations = healthDB.GetVaccinationHistory("dtVaccinationHistory")
        If dsVaccinations Is Nothing Then Exit Sub
        dgvVaccinations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvVaccinations.DataSource = dsVaccinations.Tables("dtVaccinationHistory")
        dgvVaccinations.Columns("ID").Visible = False
        dgvVaccinations.Columns("actionDate").HeaderText = "Date"
        dgvVaccinations.Columns("kind").HeaderText = "Kind"
        dgvVaccinations.Columns("clinic").HeaderText = "Clinic"
        dgvVaccinations.ClearSelection()
    End Sub

    ''' <summary>
    ''' The animal's pending vaccination reminders, earliest due first.
    ''' </summary>
    Private Sub getReminders()
        Dim ds As DataSet = healthDB.GetVaccinationReminders("dtVaccinationReminders")
        If ds Is Nothing Then Exit Sub
        dgvReminders.DataSource = ds.Tables("dtVaccinationReminders")
        dgvReminders.Columns("ID").Visible = False
        dgvReminders.Columns("kind").HeaderText = "Kind"
        dgvReminders.Columns("dueDate").HeaderText = "Due Date"
        dgvReminders.ClearSelection()
    End Sub

    Private Function ValidData() As Boolean
        If dgvVaccinations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccination"
            Return False
        End If
        ' A date of today with an interval of 0 is the untouched state, so the user has chosen
        ' nothing yet.
        If dtpCompletionDate.Value.Date = Today.Date AndAlso numUpDwnInterval.Value = 0 Then
            lblMessage.Text = "You must enter a completion Date or indicate an interval"
            dtpCompletionDate.Focus()
            Return False
        End If
        ' A time unit chosen with no number.
        If numUpDwnInterval.Value = 0 AndAlso lstboxInterval.SelectedItems.Count = 1 Then
            lblMessage.Text = "You must indicate an interval"
            numUpDwnInterval.Focus()
            Return False
        End If
        ' A number with no time unit, for example 3 with nothing picked in the list.
        If numUpDwnInterval.Value > 0 AndAlso lstboxInterval.SelectedItems.Count = 0 Then
            lblMessage.Text = "You must indicate a time increment"
            lstboxInterval.Focus()
            Return False
        End If
        ' With no interval the date box decides, and a past date is refused; a future date with
        ' interval 0 passes.
        If numUpDwnInterval.Value = 0 AndAlso dtpCompletionDate.Value.Date < Today.Date Then
            lblMessage.Text = "Date must be in the future"
            dtpCompletionDate.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Counts from today, as Frm1SingleVaccReminder does.
    ''' </summary>
    Private Function getDueDate(intervalNumber As Integer, timeFrame As String) As Date
        ' DateAdd counts from today: 2 Weeks adds 14 days, and adding a month from the 31st lands
        ' on that month's last day.
        Select Case timeFrame
            Case "Days"
                Return DateAdd(DateInterval.Day, intervalNumber, Today.Date)
            Case "Weeks"
                Return DateAdd(DateInterval.WeekOfYear, intervalNumber, Today.Date)
            Case "Months"
                Return DateAdd(DateInterval.Month, intervalNumber, Today.Date)
            Case "Years"
                Return DateAdd(DateInterval.Year, intervalNumber, Today.Date)
        End Select
        ' Any other unit falls through to a fixed fallback date.
        Return CDate("1900-01-01")
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim dueDate As Date
        ' An interval of 0 means the date box holds the due date; otherwise the number and the
        ' selected unit are turned into one, so every selected vaccination gets the same due date.
        If numUpDwnInterval.Value = 0 Then
            dueDate = dtpCompletionDate.Value.Date
        Else
            dueDate = getDueDate(CInt(numUpDwnInterval.Value), CStr(lstboxInterval.SelectedItem))
        End If

        For Each row As DataGridViewRow In dgvVaccinations.SelectedRows
            Dim vaccinationID As Long = row.Cells("ID").Value
            Dim reminder As New cAnimalHealth
            ' A DBNull kind becomes an empty string.
            reminder.kind = If(IsDBNull(row.Cells("kind").Value), String.Empty, row.Cells("kind").Value)
            reminder.dueDate = dueDate

            Dim ok As Boolean
            ' g_recordID is set to this vaccination's ID on every pass, because the reminder
            ' lookup below replaces it.
            g_recordID = vaccinationID
            Dim dsReminder As DataSet = healthDB.getReminderRecordFromVaccinationRecord("dtReminderRecord", vaccinationID)
            If dsReminder IsNot Nothing AndAlso dsReminder.Tables("dtReminderRecord").Rows.Count > 0 Then
                ' GetReminderID turns g_recordID into the reminder's ID, the row the update changes.
                healthDB.GetReminderID("dtReminders")
                ok = healthDB.UpdateVaccinationReminder(reminder, g_recordID)
            Else
                ' The new reminder is linked to the vaccination through recordIDForReminder, so a
                ' later save finds it and moves it instead of adding another.
                reminder.type = "Vaccination"
                reminder.status = "Pending"
                reminder.reminder = True
                reminder.sortOrder = 3
                reminder.recordIDForReminder = vaccinationID
                ok = healthDB.InsertAnimalHealthRecord(reminder)
            End If
            ' Stops at the first failure; reminders saved for earlier rows stay, and the form
            ' stays open.
            If Not ok Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next

        g_message = "Reminder(s) saved"
        ' Frm1Vaccinations comes back showing its reminders.
        g_radioButtonSelected = "Pending"
        navigation.backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' An interval replaces the date, so the date box is off while one is set.
    ''' </summary>
    Private Sub numUpDwnInterval_ValueChanged(sender As Object, e As EventArgs) Handles numUpDwnInterval.ValueChanged
        ' Going back to 0 resets the date to today and enables it again, so any date picked
        ' earlier is dropped.
        If numUpDwnInterval.Value = 0 Then
            dtpCompletionDate.Value = Today
            dtpCompletionDate.Enabled = True
        Else
            dtpCompletionDate.Enabled = False
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
