''' <summary>
''' Form for entering or editing one vaccination reminder for an animal, driven by shared globals
''' such as g_mode, g_recordID and g_animalIDs. On load it copies global display values into its
''' labels. In edit mode it reads the stored record into the kind box and date picker and locks the
''' kind. It then fills the kind list for the animal type and snapshots the control values. Save
''' validates the input and takes the due date either from the picker or from an interval counted
''' from today. It inserts or updates through healthDB, sets g_message and navigates back. Close
''' compares the controls against the snapshot to decide whether to ask about saving.
''' </summary>
Public Class Frm1SingleVaccReminder
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the record fetched by getReminder in edit mode.
    ''' </summary>
    Private dsReminders As New DataSet
    Private m_animalPlural As String = String.Empty
    ''' <summary>
    ''' Baseline values captured by SetInitialValues and compared by CheckForFormChanges to detect
    ''' edits.
    ''' </summary>
    Private m_initialKind As String = String.Empty
    Private m_initialDate As Date = Today.Date
    Private m_initialIntervalNumber As String = String.Empty
    Private m_initialTimeSpan As String = String.Empty
#Region "Form Load and Setup"
    Private Sub Frm1SingleVaccReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            lblTitle.Text = "Vaccination Reminder"

            SetFormCommonCode()

            ' The stored record is loaded before SetInitialValues runs, so loaded values count as
            ' the baseline rather than as user changes.
            If g_mode = "edit" Then
                getReminder()
            End If

            If g_mode = "edit" Then cmbboxKind.Enabled = False

            BtnSave.Focus()
            Me.AcceptButton = BtnSave

            ' The plural animal name must be set before fillVaccinationKindsDropDownList, which
            ' filters vaccine kinds by it.
            m_animalPlural = CStr(cAnimals.convertAnimalToPlural())

            fillVaccinationKindsDropDownList()

            ' Runs last so every loaded or defaulted control value becomes the baseline.
            SetInitialValues()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1SingleVaccReminder.Frm1SingleVaccReminder_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        'code that is common to all forms goes here.
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ' Registers this form's name in the shared g_inputForms list.
        g_inputForms.Add(Me.Name)

        'Set form Icon and form title bar
        Dim myIcon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = myIcon
        ' Drops the first four characters of the form name, so "Frm1SingleVaccReminder" shows as
        ' "SingleVaccReminder" in the title bar.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName
        'Set location of these controls
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        'set controls common to all forms independent of form type
        CommonHelper.setControlsOne(Me)

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keyboard shortcuts are handled by the shared helper, which is given this form's Close
        ' and Save buttons.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Sub getReminder()
        Try
            dsReminders.Clear()

            dsReminders = healthDB.getReminderRecord("dtReminders", g_recordID)
            ' If there is no dataset or no row, the controls keep their defaults. A null kind
            ' gives empty text, and a null dueDate leaves the picker unchanged.
            If dsReminders IsNot Nothing Then
                If dsReminders.Tables("dtReminders").Rows.Count > 0 Then
                    If Not IsDBNull(dsReminders.Tables("dtReminders").Rows(0)("kind")) Then
                        cmbboxKind.Text = CStr(dsReminders.Tables("dtReminders").Rows(0)("kind"))
                    Else
                        cmbboxKind.Text = String.Empty
                    End If

                    If Not IsDBNull(dsReminders.Tables("dtReminders").Rows(0)("dueDate")) Then
                        ' Converting to a short date string and back keeps only the date part and
                        ' drops any time of day.
                        dtpCompletionDate.Value = CDate(Convert.ToDateTime(dsReminders.Tables("dtReminders").Rows(0)("dueDate")).ToShortDateString)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error")
        End Try

    End Sub
#End Region
#Region "User-initiated Events"
    ''' <summary>
    ''' Runs the checks twice. On the first pass, a missing kind or a missing date and interval only
    ''' flashes the label red and resets it. The later checks can still return on the first pass.
    ''' For example, an empty kind with interval 0 and no unit selected survives pass 0 and fails on
    ''' pass 1 with the kind message.
    ''' </summary>
    Private Function ValidData() As Boolean
        Dim loopCtr As Integer = 0

        Do Until loopCtr = 2
            'check kind
            If cmbboxKind.Text.Trim.Length = 0 Then
                lblVaccinationKind.ForeColor = Color.Red
                If loopCtr = 1 Then
                    lblMessage.Text = "You must enter the vaccination type"
                    cmbboxKind.Focus()
                    Return False
                End If
                lblVaccinationKind.ForeColor = SystemColors.ControlText
            End If

            'determine if future date is valid

            '   if today is selected, then interval date must indicate the future date desired
            If dtpCompletionDate.Value.Date = Today.Date Then
                'interval date must indiate future date to be completed
                If numUpDwnInterval.Value = 0 Then
                    ' Today's date with a zero interval means no future due date was given.
                    lblDateForCompletion.ForeColor = Color.Red
                    If loopCtr = 1 Then
                        lblMessage.Text = "You must enter a completion Date or indicate an interval"
                        dtpCompletionDate.Focus()
                        Return False
                    End If
                    lblDateForCompletion.ForeColor = SystemColors.ControlText
                End If
            End If

            ' A unit selected with a zero count is rejected, because the interval would add
            ' nothing.
            If numUpDwnInterval.Value = 0 Then
                If lstboxInterval.SelectedItems.Count = 1 Then
                    lblMessage.Text = "You must indicate an interval"
                    numUpDwnInterval.Focus()
                    Return False
                End If
            End If

            ' A positive count needs a unit (Days, Weeks, Months or Years) for getDueDate.
            If numUpDwnInterval.Value > 0 Then
                If lstboxInterval.SelectedItems.Count = 0 Then
                    lblMessage.Text = "You must indicate a time increment"
                    lstboxInterval.Focus()
                    Return False
                End If
            End If

            If dtpCompletionDate.Value.Date < Today.Date Then
                lblMessage.Text = "Date must be in the future"
                dtpCompletionDate.Focus()
                Return False
            End If

            loopCtr += 1
        Loop
        ' Reached only when both passes finish without a failed check.
        Return True
    End Function
#End Region
#Region "Check for changes to enable Delete Data button"
    Private Sub SetInitialValues()
        'Save values for later comparison
        m_initialKind = cmbboxKind.Text.Trim()
        m_initialDate = dtpCompletionDate.Value.Date
        ' Stored as a string and converted back with CDbl in CheckForFormChanges.
        m_initialIntervalNumber = CStr(numUpDwnInterval.Value)
        ' The list box Text is the selected item's text, or empty when nothing is selected.
        m_initialTimeSpan = lstboxInterval.Text.Trim()

    End Sub
    ''' <summary>
    ''' Returns True at the first field that differs from its baseline. No return type is declared,
    ''' so the caller converts the result with CBool.
    ''' </summary>
    Private Function CheckForFormChanges()
        If cmbboxKind.Text.Trim <> m_initialKind Then Return True

        If dtpCompletionDate.Value.Date <> m_initialDate Then Return True

        If CDbl(numUpDwnInterval.Value) <> CDbl(m_initialIntervalNumber) Then Return True

        If lstboxInterval.Text.Trim <> m_initialTimeSpan Then Return True

        Return False
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CBool(CheckForFormChanges()) Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.Yes
                    ' The form closes only if the save validates and succeeds. Otherwise it stays
                    ' open showing the validation or error message.
                    BtnSave_Click(sender, e)
                    Exit Select
                Case System.Windows.Forms.DialogResult.No
                    ' Discards the changes, clears the shared message and closes without saving.
                    g_message = String.Empty
                    Me.Close()

                ' Cancel leaves the form open with its edits intact.
                Case System.Windows.Forms.DialogResult.Cancel

            End Select
        Else
            Me.Close()
        End If

    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        lblMessage.Text = String.Empty

        If ValidData() Then
            Dim myVaccinationReminder As New cAnimalHealth
            ' With a zero interval the picker date is used. Otherwise the due date is counted
            ' forward from today.
            If numUpDwnInterval.Value = 0 Then
                myVaccinationReminder.dueDate = dtpCompletionDate.Value.Date
            Else
                myVaccinationReminder.dueDate = getDueDate(CInt(numUpDwnInterval.Value), CStr(lstboxInterval.SelectedItem))
            End If

            myVaccinationReminder.type = "Vaccination"
            myVaccinationReminder.sortOrder = 3
            myVaccinationReminder.kind = cmbboxKind.Text.Trim

            ' Only the first entries of g_animalIDs and g_animalNames are used for the record
            ' being saved.
            g_animalID = CLng(g_animalIDs(0))
            g_animalName = g_animalNames(0)


            ' The Long animal ID is narrowed to Integer for the health record.
            myVaccinationReminder.animalID = CInt(g_animalID)
            myVaccinationReminder.animalName = g_animalName

            ' A g_mode other than addNew or edit skips the database call, but still sets a message
            ' and navigates back.
            If g_mode = "addNew" Then

                Dim myResult As Boolean = healthDB.InsertAnimalHealthRecord(myVaccinationReminder)
                If myResult.Equals(False) Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            ElseIf g_mode = "edit" Then
                Dim myResult As Boolean = healthDB.UpdateAnimalHealthRecord(myVaccinationReminder, CInt(g_recordID))

                If myResult.Equals(False) Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' The message wording depends only on how many animal IDs are in g_animalIDs, not on
            ' how many records were written.
            If g_animalIDs.Count = 1 Then
                If g_mode = "addNew" Then
                    g_message = "Reminder(s) saved"
                Else
                    g_message = "Reminder(s) modified"
                End If
            Else
                If g_mode = "addNew" Then
                    g_message = "Reminders for multiple animals saved"
                Else
                    g_message = "Reminders for multiple animals modified"
                End If

            End If

            navigation.backwardNav()
            Me.Close()
        End If
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub
    ''' <summary>
    ''' Adds the interval to today in the named unit. For example, 3 with "Weeks" gives today plus
    ''' 21 days, and 2 with "Days" gives today plus 2. DateAdd with Month or Year clamps to the last
    ''' valid day, so a month added to the 31st can land on the 30th. An unmatched unit returns the
    ''' initial default date.
    ''' </summary>
    Private Function getDueDate(intervalNumber As Integer, timeFrame As String) As Date
        'the function takes the interval number and timeFrame that are selected and then calculates the due Date and returns it

        Dim dueDate As Date = CDate("1900-01-01")
        If timeFrame = "Days" Then
            dueDate = DateAdd(DateInterval.Day, intervalNumber, Today.Date)
        End If
        If timeFrame = "Weeks" Then
            dueDate = DateAdd(DateInterval.WeekOfYear, intervalNumber, Today.Date)
        End If
        If timeFrame = "Months" Then
            dueDate = DateAdd(DateInterval.Month, intervalNumber, Today.Date)
        End If
        If timeFrame = "Years" Then
            dueDate = DateAdd(DateInterval.Year, intervalNumber, Today.Date)
        End If

        Return dueDate
    End Function

    Private Sub fillVaccinationKindsDropDownList()
        Try
            Dim myVaccinationKinds As DataSet

            ' Vaccine kinds come from vaccinesDB filtered by the plural animal name set during
            ' load.
            myVaccinationKinds = vaccinesDB.GetVaccineKindsByAnimalType("dtVaccineKinds", m_animalPlural)

            For i As Integer = 0 To myVaccinationKinds.Tables("dtVaccineKinds").Rows.Count - 1
                cmbboxKind.Items.Add(myVaccinationKinds.Tables("dtVaccineKinds").Rows(i)("vaccinationType"))
            Next
            ' Leaves no kind preselected after filling.
            cmbboxKind.SelectedIndex = -1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' A zero interval re-enables the picker and resets it to today. A nonzero interval disables
    ''' the picker, because the due date is then computed from the interval.
    ''' </summary>
    Private Sub numUpDwnInterval_ValueChanged(sender As Object, e As EventArgs) Handles numUpDwnInterval.ValueChanged
        If numUpDwnInterval.Value = 0 Then
            dtpCompletionDate.Value = Today
            dtpCompletionDate.Enabled = True

        Else
            dtpCompletionDate.Enabled = False
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Select Case MessageBox.Show("Are you sure you want to delete this entry?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case System.Windows.Forms.DialogResult.Yes
                ' Deletes by g_recordID. The form sets a success or failure message either way,
                ' then navigates back and closes regardless of the result.
                Dim result As Boolean = healthDB.DeleteRecord(CInt(g_recordID))
                If result = False Then
                    g_message = "Vaccination and related reminder not deleted"
                Else
                    g_message = "Vaccination and related reminder deleted"
                End If

                navigation.backwardNav()
                Me.Close()

            ' No and Cancel both leave the form open without deleting.
            Case System.Windows.Forms.DialogResult.No

            Case System.Windows.Forms.DialogResult.Cancel
                'don't do anything
        End Select
    End Sub

#End Region

End Class
