' Shows one animal's vaccination records in a grid, switching between a completed view and a
' pending-reminder view, and hands add, edit, complete and reminder work to other forms. State
' passes to and from those forms through shared globals such as g_radioButtonSelected, g_recordID,
' g_recordIDs, g_mode and g_message. Load copies the shared animal details, then checks a radio
' button; that button's CheckedChanged handler reloads the data through getVaccinations and
' FillGrid, and improveGridAppearance then picks the columns for the active view. Edit, delete and
' complete actions read the record ID from the first grid column of the single selected row before
' navigating.
Imports System.Drawing
Imports System.Windows.Forms

Public Class Frm1Vaccinations

    ''' <summary>
    ''' Holds the name of the form that opened this one, copied from g_requestingForm during load.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    ''' <summary>
    ''' Replaced on each reload by getVaccinations; the grid binds to its dtVaccinations table.
    ''' </summary>
    Private dsVaccinations As New DataSet

    Private Sub Frm1Vaccinations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Vaccinations"

            SetFormCommonCode()

            ' A "Pending" tag left by another form reopens the reminder view, and the tag is
            ' cleared so it is read only once; any other value opens the completed view. Checking
            ' a button raises its CheckedChanged handler, which loads the grid.
            If g_radioButtonSelected = "Pending" Then
                rbReminders.Checked = True
                g_radioButtonSelected = String.Empty
            Else
                rbCompleted.Checked = True
            End If

            BtnDelete.Enabled = True
            BtnEdit.Enabled = True

            BtnHelp.Enabled = True
            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Vaccinations.Frm1Vaccinations_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")

        End Try
    End Sub

    Private Sub SetFormCommonCode()
        ' The copies below pull the current animal and any message passed on by the previous form
        ' into this form's controls.
        g_formWidth = Me.Width   'record for reminder function

        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        ' Drops the first four characters of the form name for the caption, so "Frm1Vaccinations"
        ' becomes "Vaccinations"; a name shorter than four characters would throw.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)


    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Shared key handling, with BtnClose as the only button passed in.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Reloads the grid for the first ID in g_animalIDs. Clearing the old DataSet first empties the
    ''' table the grid is still bound to, so an empty result leaves an empty grid rather than the
    ''' previous rows.
    ''' </summary>
    Private Sub getVaccinations()
        If dsVaccinations IsNot Nothing Then dsVaccinations.Clear()

        dgvVaccinations.ClearSelection()

        dsVaccinations = GetVaccinationStatusByID("dtVaccinations", CInt(g_animalIDs(0)))


        If dsVaccinations IsNot Nothing Then
            ' FillGrid runs only when rows came back, so column setup is never done on an empty
            ' result.
            If dsVaccinations.Tables("dtVaccinations").Rows.Count > 0 Then
                FillGrid()

            End If

        End If
    End Sub


    Private Sub FillGrid()

        dgvVaccinations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        '   'id                                        string
        '   'animalID                                  String
        '   'type                                      String
        '   'kind                                      String ' i.e. rabies, heartworm
        '   'status                                    String ' due (reminder, not completed), complete
        '   'actionDate                                String
        '   'dueDate                                   String
        '   'clinic                                    String
        '   'veterinarian                              String
        '   'notes                                     String


        With dgvVaccinations
            .DataSource = dsVaccinations.Tables("dtVaccinations")

        End With

        ' Columns are looked up by the names listed above, so they must match the column names in
        ' dtVaccinations or these lookups fail.
        With dgvVaccinations.Columns("ID")
            .Visible = False
        End With

        With dgvVaccinations.Columns("animalID")
            .Visible = False
        End With

        With dgvVaccinations.Columns("status")
            .Visible = False
        End With

        With dgvVaccinations.Columns("type")
            .Visible = False
            .HeaderText = "Type"
        End With

        With dgvVaccinations.Columns("kind")
            .HeaderText = "Kind"
        End With

        With dgvVaccinations.Columns("notes")
            .HeaderText = "Notes"
        End With

        improveGridAppearance()

        dgvVaccinations.ClearSelection()

    End Sub

    ''' <summary>
    ''' Completed view shows action date, clinic and vet and hides the due date; reminder view shows
    ''' only the due date of these four. Kind and notes stay visible in both views.
    ''' </summary>
    Private Sub improveGridAppearance()

        If rbCompleted.Checked = True Then
            With dgvVaccinations.Columns("actionDate")
                .Width = 100
                .Visible = True
                .HeaderText = "Action Date"
            End With

            With dgvVaccinations.Columns("dueDate")
                .Visible = False
            End With

            With dgvVaccinations.Columns("clinic")
                .Width = 75
                .Visible = True
                .HeaderText = "Clinic"
            End With

            With dgvVaccinations.Columns("veterinarian")
                .Width = 75
                .Visible = True
                .HeaderText = "Vet"
            End With


        End If

        If rbReminders.Checked = True Then
            With dgvVaccinations.Columns("actionDate")
                .Visible = False
            End With

            With dgvVaccinations.Columns("dueDate")
                .Width = 100
                .Visible = True
                .HeaderText = "Due Date"
            End With

            With dgvVaccinations.Columns("clinic")
                .Visible = False
            End With

            With dgvVaccinations.Columns("veterinarian")
                .Visible = False
            End With


        End If
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            ' Opening help clears any pending message here and in the shared g_message.
            lblMessage.Text = String.Empty
            g_message = String.Empty

            System.Diagnostics.Process.Start("https://www.userguide.example/ZALRINIX-User-Guide-V2/adding_and_managing_vaccinations.htm")

        Catch ex As Exception
            ' Any failure to open the guide ends in this message rather than an error.
            MessageBox.Show("Document not complete yet")

        End Try
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        ' Remembers the active view so this form can reopen it when the add form returns.
        If rbCompleted.Checked = True Then
            g_radioButtonSelected = "Completed"
        ElseIf rbReminders.Checked = True Then
            g_radioButtonSelected = "Pending"

        End If

        lblMessage.Text = String.Empty
        g_message = String.Empty

        g_requestingForm = Me.Name
        ' g_fromReminder is False here; it is set True only when a reminder is being completed
        ' from the navigation list.
        g_fromReminder = False
        g_mode = "addNew"

        g_navChoice = "Frm1Vaccination"

        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Runs both when this button is checked and when it is unchecked, so each switch reloads the
    ''' grid. The message is cleared only when the previous tag shows a switch from the reminder
    ''' view.
    ''' </summary>
    Private Sub rbCompleted_CheckedChanged(sender As Object, e As EventArgs) Handles rbCompleted.CheckedChanged

        If rbCompleted.Checked = True Then
            'only want to clear a message from the other button
            If g_radioButtonSelected = "Pending" Then
                lblMessage.Text = String.Empty

            End If

        End If

        g_radioButtonSelected = "Complete"

        getVaccinations()

    End Sub

    ''' <summary>
    ''' Mirror of the completed handler: clears the message only when arriving from the completed
    ''' view, then tags the view and reloads.
    ''' </summary>
    Private Sub rbReminders_CheckedChanged(sender As Object, e As EventArgs) Handles rbReminders.CheckedChanged
        If rbReminders.Checked = True Then
            If g_radioButtonSelected = "Complete" Then
                lblMessage.Text = String.Empty

            End If

        End If

        g_radioButtonSelected = "Pending"

        getVaccinations()

    End Sub

    Private Sub dgvVaccinations_DoubleClick(sender As Object, e As EventArgs) Handles dgvVaccinations.DoubleClick
        ' Double-clicking the grid is handled exactly like pressing Edit.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click

        g_mode = "edit"
        lblMessage.Text = String.Empty

        g_message = String.Empty
        ' The record ID and list are reset before validation, so a rejected selection leaves
        ' nothing stale for the next form.
        g_recordID = 0
        g_recordIDs.Clear()

        Select Case dgvVaccinations.SelectedRows.Count
            Case 0
                If rbCompleted.Checked Then
                    lblMessage.Text = "Please select a vaccination"
                Else
                    lblMessage.Text = "Please select a vaccination reminder"

                End If

            Case 1
                ' SelectedRows.Count is 1 here, so the loop navigates at most once, for the one
                ' selected row.
                For vacRecord As Integer = 0 To dgvVaccinations.RowCount - 1
                    If dgvVaccinations.Rows(vacRecord).Selected = True Then
                        g_recordID = CLng(dgvVaccinations(0, vacRecord).Value)
                        g_recordIDs.Add(CStr(dgvVaccinations(0, vacRecord).Value))

                        ' The third column's value picks the editing form: "Pending" opens the
                        ' reminder form and "Complete" opens the vaccination form.
                        If dgvVaccinations(2, vacRecord).Value = "Pending" Then
                            g_navChoice = "Frm1SingleVaccReminder"
                        ElseIf dgvVaccinations(2, vacRecord).Value = "Complete" Then
                            g_navChoice = "Frm1SingleVaccination"
                        End If

                        If rbCompleted.Checked = True Then
                            g_radioButtonSelected = "Completed"
                        ElseIf rbReminders.Checked = True Then
                            g_radioButtonSelected = "Pending"

                        End If

                        g_requestingForm = Me.Name

                        forwardNav(g_navChoice)

                    End If
                Next

            Case Else
                lblMessage.Text = "You may select only one vaccination"

        End Select


    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim myDialogResult As DialogResult

        ' Deleting needs exactly one selected row; zero or several rows only set a message.
        If dgvVaccinations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccination"
            Return

        ElseIf dgvVaccinations.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one vaccination"
            Return

        End If

        g_requestingForm = Me.Name


        For vacRecord As Integer = 0 To dgvVaccinations.RowCount - 1
            If dgvVaccinations.Rows(vacRecord).Selected = True Then
                g_recordID = CLng(dgvVaccinations(0, vacRecord).Value)

                If rbCompleted.Checked = True Then
                    ' Yes deletes, No ends the loop without deleting, and Cancel leaves the
                    ' handler at once; No and Cancel have the same visible effect.
                    myDialogResult = MessageBox.Show("Are you sure you want to delete this vaccination?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                ElseIf rbReminders.Checked = True Then
                    myDialogResult = MessageBox.Show("Are you sure you want to delete this reminder?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                End If

                Select Case myDialogResult

                    Case DialogResult.Yes

                        ' Related reminders are removed only after the main record is deleted
                        ' successfully.
                        Dim success As Boolean = DeleteRecord(CInt(g_recordID))
                        If success = True Then DeleteReminderRecords()

                        If success = False Then
                            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)

                        Else
                            'success
                            If rbCompleted.Checked = True Then
                                g_message = "Vaccination and any related reminder deleted"
                            Else
                                g_message = "Reminder deleted"

                            End If

                        End If

                        ' On Yes the form navigates back and closes whether or not the delete
                        ' succeeded; g_message carries the outcome to the previous form.
                        backwardNav()
                        Me.Close()
                        Exit For

                    Case DialogResult.No
                        'Do nothing

                    Case DialogResult.Cancel
                        Exit Sub

                End Select

                Exit For

            End If

        Next
    End Sub

    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged

        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Every menu choice starts from a cleared message and an empty record selection.
        g_recordIDs.Clear()
        g_recordID = 0


        Select Case CmbboxNav.SelectedItem
            ' Starts reminder creation and tags the reminder view so it comes back selected.
            Case "Set Reminder(s)"
                g_mode = "addNew"

                g_requestingForm = Me.Name

                g_radioButtonSelected = "Pending"

                g_navChoice = "Frm1SetVaccReminders"

                forwardNav(g_navChoice)

            ' Completing a reminder requires the reminder view and exactly one selected row whose
            ' third column is not "Complete"; each failed check sets a message and stops before
            ' navigating.
            Case "Complete Reminder"
                lblMessage.Text = String.Empty
                g_message = String.Empty

                g_radioButtonSelected = "Complete"

                If rbCompleted.Checked = True Then
                    lblMessage.Text = "The applies only to reminders"
                    Exit Sub
                ElseIf dgvVaccinations.SelectedRows.Count = 0 Then
                    lblMessage.Text = "Please select a reminder"
                    Exit Sub
                ElseIf dgvVaccinations.SelectedRows.Count = 1 Then
                    Dim r As Integer = 0
                    For r = 0 To dgvVaccinations.RowCount - 1

                        If dgvVaccinations.Rows(r).Selected = True Then
                            If dgvVaccinations(2, r).Value = "Complete" Then
                                lblMessage.Text = "You must choose a reminder, not a completed vaccination"
                                Exit Sub
                            End If

                            ' The same row ID goes into g_reminderID, g_recordID and g_recordIDs,
                            ' so the next form can find the reminder it is completing.
                            g_reminderID = CInt(dgvVaccinations(0, r).Value)
                            g_recordID = CLng(dgvVaccinations(0, r).Value)

                            g_recordIDs.Add(CStr(dgvVaccinations(0, r).Value))
                            Exit For

                        Else

                            Continue For
                        End If

                    Next

                Else
                    lblMessage.Text = "Please select only one reminder"
                    Exit Sub

                End If



                ' The reminder is completed by adding a new vaccination record in addNew mode,
                ' with g_fromReminder set to True.
                g_mode = "addNew"
                g_fromReminder = True

                g_requestingForm = Me.Name

                g_navChoice = "Frm1SingleVaccination"

                forwardNav(g_navChoice)


        End Select
    End Sub

    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        ' Attachments are opened for the animal as a whole, not for a single vaccination record.
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        forwardNav(g_navChoice)
    End Sub
End Class
