Public Class Frm1ReminderList
    ''' <summary>
    ''' Replaced on every fetch; Fillgrid binds the grid to its "dtReminders" table, and both fetch
    ''' paths must create a table under that name.
    ''' </summary>
    Dim dsReminders As New DataSet
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds 1900-01-01 until a day count above zero is applied; after that it is today plus the
    ''' day count, and it becomes the cutoff passed to the forward-looking query.
    ''' </summary>
    Private m_lookingForwardDate As DateTime = CDate("1900-01-01")

    Private Sub Frm1ReminderList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Vaccination and Procedure Reminders"
            SetFormCommonCode()
            ' When this changes the check, rbAll's handler disables the day count and sets it to
            ' 0, so the populate call below loads every reminder instead of a forward window.
            rbAll.Checked = True
            dgvRemindersPopulate()
            BtnClose.Select()
            BtnClose.Focus()
            ' Enter then triggers BtnClose, so the list can be dismissed straight from the
            ' keyboard.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1ReminderList.Frm1ReminderList_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' The requesting form and message are copied from globals that the calling form set before
        ' opening this one.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As New Icon(myIcon)
        Me.Icon = ico

        ' Drops the first four characters of the form name for the caption, e.g.
        ' "Frm1ReminderList" becomes "ReminderList".
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub
    Private Sub dgvRemindersPopulate()
        dsReminders = GetReminders("dtReminders")
        ' A day count of 7 gives a cutoff of today plus 7 days for the forward query; a count of 0
        ' loads all reminders.
        If numUpDwnDays.Value > 0 Then
            m_lookingForwardDate = DateAdd(DateInterval.Day, numUpDwnDays.Value, DateAndTime.Today.Date)
            dsReminders = GetRemindersForCertainNumberOfDays(m_lookingForwardDate, "dtReminders")
        Else
            dsReminders = GetReminders("dtReminders")
        End If

            ' Fillgrid runs only when rows exist, because it looks up named columns and sets the
            ' count label; an empty result just shows "0 Reminders".
            If dsReminders.Tables("dtReminders").Rows.Count > 0 Then
                Fillgrid()
            Else
                lblCount.Text = "0 Reminders"
            End If

    End Sub
    Private Sub Fillgrid()
        Dim ctr As New Integer
        dgvReminders.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)

        With dgvReminders
            ' Binding generates one grid column per table column, so every Columns.Item lookup
            ' below needs that column name in the table.
            .DataSource = dsReminders.Tables("dtReminders")
        End With

        'hide columns
        With dgvReminders.Columns.Item("ID")
            .Visible = False
        End With
        With dgvReminders.Columns.Item("animalID")
            .Visible = False
        End With
        With dgvReminders.Columns.Item("animalName")
            .Width = 60
            .HeaderText = "Name"
        End With
        With dgvReminders.Columns.Item("animal")
            .Width = 50
            .HeaderText = "Animal"
        End With
    With dgvReminders.Columns.Item("breed")
        .HeaderText = "Breed"
        .Visible = False
    End With
    With dgvReminders.Columns.Item("gender")
            .Visible = False
        End With
        With dgvReminders.Columns.Item("dateOfBirth")
            .Visible = False
        End With
    With dgvReminders.Columns.Item("dueDate")
        .Width = 75
        .HeaderText = "Due Date"
    End With
    With dgvReminders.Columns.Item("type")
            .Width = 75
            .HeaderText = "Type"
        End With
        With dgvReminders.Columns.Item("kind")
            .Width = 100
            .HeaderText = "Kind"
        End With
        With dgvReminders.Columns.Item("notes")
            .Width = 200
            .HeaderText = "Notes"
        End With

        'color code it based on days remaining
        For ctr = 0 To dgvReminders.Rows.Count - 1
        
            If Today.Date >= dgvReminders.Item(7, ctr).Value Then
                dgvReminders.Item(7, ctr).Style.BackColor = Color.Red
            ElseIf dgvReminders.Item(7, ctr).Value <= DateAdd(DateInterval.Day, 15, Today.Date) Then
                dgvReminders.Item(7, ctr).Style.BackColor = Color.Yellow
            End If
        Next

        ' The count is taken from the grid rows, so it matches what is displayed after binding.
        lblCount.Text = dgvReminders.Rows.Count & " Reminders"
        ' Clearing the default selection stops the first row from being deleted or completed by
        ' accident.
        dgvReminders.ClearSelection()

    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' BtnClose is the only button passed to the shared key handler; the other slots are
        ' Nothing.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub SetInitialValues()

    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing these globals stops the animal selection and status message from carrying over
        ' into the next form that is opened.
        g_animalIDs.Clear()
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Opens the help page in the default handler; if the launch fails, a message is shown
            ' instead of an error.
            System.Diagnostics.Process.Start("https://help.sample-shelter.example/User-Guide-V2/viewing_and_clearing_vaccination_and_procedure_reminders.htm")
        Catch
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnReminderList_Click(sender As Object, e As EventArgs) Handles BtnReminderList.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        ' g_navChoice is left set to the report form, and forwardNav opens it.
        g_navChoice = "Frm1ReminderReport"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim ctr As Integer = 0
        If dgvReminders.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a reminder"
        Else
            ' The answer is compared with MsgBoxResult.Yes, which shares its numeric value with
            ' DialogResult.Yes; No and Cancel both leave the reminders unchanged.
            Dim answer = MessageBox.Show("Are you sure you want to delete this reminder(s)?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case answer
                Case MsgBoxResult.Yes
                    ' Every selected row is cleared by its ID from column 0, so several reminders
                    ' can be removed in one confirmation.
                    For ctr = 0 To dgvReminders.RowCount - 1
                        If dgvReminders.Rows(ctr).Selected = True Then
                            g_reminderID = dgvReminders.Item(0, ctr).Value
                            ClearReminder(g_reminderID)
                        End If
                    Next
                    dgvRemindersPopulate()
                    g_message = "Reminder(s) deleted"
                    ' The message and requesting-form name are set before backwardNav, so the form
                    ' returned to can show "Reminder(s) deleted".
                    g_requestingForm = Me.Name
                    backwardNav()
                    Me.Close()
                Case Windows.Forms.DialogResult.No
                    'do nothing
            End Select
        End If
    End Sub

    Private Sub lblGo_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        If dgvReminders.DataSource IsNot Nothing Then
            ' Late-bound Clear on the bound DataTable empties the grid first; without it, a new
            ' query that returns no rows would skip Fillgrid and leave the old rows on screen.
            dgvReminders.DataSource.clear()
        End If

        If numUpDwnDays.Value > 0 Then
            m_lookingForwardDate = DateAdd(DateInterval.Day, numUpDwnDays.Value, DateAndTime.Today.Date)
            dsReminders = GetRemindersForCertainNumberOfDays(m_lookingForwardDate, "dtReminders")
        Else
            dsReminders = GetReminders("dtReminders")
        End If

        If dsReminders.Tables("dtReminders").Rows.Count > 0 Then
            Fillgrid()
        Else
            lblCount.Text = "0 Reminders"
        End If
    End Sub

    Private Sub BtnCompleteReminder_Click(sender As Object, e As EventArgs) Handles BtnCompleteReminder.Click
        ' The three lists are refilled in parallel, so index i in each refers to the same selected
        ' reminder.
        g_animalIDs.Clear()
        g_recordIDs.Clear()
        g_animalNames.Clear()
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Dim ctr As Integer = 0
        If dgvReminders.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a reminder"
        ElseIf dgvReminders.SelectedRows.Count = 1 Then
            'single selection
            For ctr = 0 To dgvReminders.RowCount - 1
                If dgvReminders.Rows(ctr).Selected = True Then
                    g_reminderID = dgvReminders.Item(0, ctr).Value
                    ' For a single reminder, column 0 supplies both the reminder ID and the record
                    ' ID; column 9 (kind) and column 8 (type, through getNavChoice) set what the
                    ' next form receives.
                    g_recordID = dgvReminders.Item(0, ctr).Value
                    g_recordIDs.Add(dgvReminders.Rows(ctr).Cells(0).Value)
                    g_animalIDs.Add(dgvReminders.Rows(ctr).Cells(1).Value)
                    g_animalNames.Add(dgvReminders.Rows(ctr).Cells(2).Value)
                    setAnimalGlobals()
                    g_reminderKind = dgvReminders.Item(9, ctr).Value
                    g_mode = "addNew"
                    g_fromReminder = True
                    g_requestingForm = Me.Name

                    forwardNav(getNavChoice)
                    Exit For
                End If
            Next
        Else

            ' Several reminders can be completed together only when the type check, the kind check
            ' and the date check all pass, in that order; the first failure sets the matching
            ' message and stops.
            If verifyReminderType() = True Then
                If verifyKind() = True Then
                    If verifyDates() = True Then
                        For ctr = 0 To dgvReminders.RowCount - 1
                            If dgvReminders.Rows(ctr).Selected = True Then
                                g_recordIDs.Add(dgvReminders.Item(0, ctr).Value)
                                g_animalIDs.Add(dgvReminders.Rows(ctr).Cells(1).Value)
                                g_animalNames.Add(dgvReminders.Rows(ctr).Cells(2).Value)
                            End If
                        Next
                        g_mode = "addNew"
                        g_fromReminder = True
                        g_requestingForm = Me.Name
                        ' The return value is not used here; the call matters because it sets
                        ' g_navChoice, which MultipleAnimalList reads when the user confirms.
                        getNavChoice()
                        MultipleAnimalList()
                    Else
                        lblMessage.Text = "Due Dates are too disparate"
                    End If
                Else
                    lblMessage.Text = "You cannot mix kinds"
                End If
            Else
                lblMessage.Text = "You cannot mix reminder types"
            End If
        End If


    End Sub
    Private Function verifyReminderType() As Boolean
        Dim type As String = String.Empty

        'get type
        Dim ctr As Integer = 0
        For ctr = 0 To dgvReminders.RowCount - 1
            If dgvReminders.Rows(ctr).Selected = True Then
                ' The first selected row's type (column 8) is the reference, and any selected row
                ' that differs makes the check fail.
                type = dgvReminders.Item(8, ctr).Value
                Exit For
            End If
        Next

        'check for alignment
        ctr = 0
        For ctr = 0 To dgvReminders.RowCount - 1
            If dgvReminders.Rows(ctr).Selected = True Then
                If dgvReminders.Item(8, ctr).Value = type Then
                    'OK
                Else
                    Return False
                End If
            End If
        Next

        Return True
    End Function
    Private Function verifyKind() As Boolean
        ' Reset first, so the kind stored here always comes from the current selection; it stays
        ' in g_reminderKind for the form opened next.
        g_reminderKind = String.Empty

        'get kind
        Dim ctr As Integer = 0
        For ctr = 0 To dgvReminders.RowCount - 1
            If dgvReminders.Rows(ctr).Selected = True Then
                g_reminderKind = dgvReminders.Item(9, ctr).Value
                Exit For
            End If
        Next
        'check for alignment
        ctr = 0
        For ctr = 0 To dgvReminders.RowCount - 1
            If dgvReminders.Rows(ctr).Selected = True Then
                If dgvReminders.Item(9, ctr).Value = g_reminderKind Then
                    'OK
                Else
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    Private Function verifyDates() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Only the first selected row decides the target: Vaccination, Procedure and Medicine each map
    ''' to a form. Any other type shows an error and leaves g_navChoice at its previous value, which
    ''' is still returned.
    ''' </summary>
    Private Function getNavChoice()
        For ctr As Integer = 0 To dgvReminders.Rows.Count - 1
            If dgvReminders.Rows(ctr).Selected = True Then
                If dgvReminders.Item(8, ctr).Value = "Vaccination" Then
                    g_navChoice = "Frm1SingleVaccination"
                    Exit For
                ElseIf dgvReminders.Item(8, ctr).Value = "Procedure" Then
                    g_navChoice = "Frm1SingleProcedure"
                    Exit For
                ElseIf dgvReminders.Item(8, ctr).Value = "Medicine" Then
                    g_navChoice = "Frm1Meds"
                    Exit For
                Else
                    MessageBox.Show("Error in type")
                    Exit For
                End If
            End If
        Next
        Return g_navChoice
    End Function

    Private Sub MultipleAnimalList()
        ' Needs more than one collected animal; it reads g_animalNames by the same index as
        ' g_animalIDs.
        If (g_animalIDs.Count > 1) Then
            Dim message As String = String.Empty
            Dim idCtr As Integer = 0
            Dim animalList As String = String.Empty
            Dim answer2 As DialogResult
            For idCtr = 0 To g_animalIDs.Count - 1
                message += g_animalNames(idCtr) & vbNewLine
                If idCtr = 0 Then
                    animalList = g_animalNames(idCtr)
                ElseIf (idCtr = 3 Or idCtr = 6 Or idCtr = 9) Then
                    animalList += ", " & vbNewLine & g_animalNames(idCtr)
                Else
                    animalList += ", " & g_animalNames(idCtr)
                End If

            Next
            ' More than 10 animals show only a count, so the confirmation box does not list a long
            ' column of names.
            If g_animalIDs.Count > 10 Then
                answer2 = MessageBox.Show(g_animalIDs.Count & " animals selected.  Proceed?", "Are you sure?", MessageBoxButtons.YesNoCancel)
            Else
                answer2 = MessageBox.Show(message & vbNewLine & vbNewLine & "Is this correct?", "Are you sure?", MessageBoxButtons.YesNoCancel)
            End If

            Select Case answer2
                Case MsgBoxResult.Yes
                    g_requestingForm = Me.Name
                    ' The comma list becomes the shared identification text and the photo is
                    ' cleared, since no single animal's photo applies to a group.
                    g_animalIdentification = animalList
                    g_animalPhoto = Nothing
                    forwardNav(g_navChoice)
                Case Windows.Forms.DialogResult.No
                    Exit Sub
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            MessageBox.Show("Navigation Error")
        End If

    End Sub

    Private Sub rbNumberOfDays_CheckedChanged(sender As Object, e As EventArgs) Handles rbNumberOfDays.CheckedChanged
        numUpDwnDays.Enabled = True
        ' Starting at 1, the lowest value above zero, means the next fetch uses the
        ' forward-looking query.
        numUpDwnDays.Value = 1
    End Sub

    Private Sub rbAll_CheckedChanged(sender As Object, e As EventArgs) Handles rbAll.CheckedChanged
        numUpDwnDays.Enabled = False
        ' Zero is the value that makes the fetch paths load all reminders.
        numUpDwnDays.Value = 0
    End Sub
End Class
