''' <summary>
''' Lists a patient's medication records in one grid, either as doses already given or as scheduled
''' reminders, and lets the user add, edit, delete or mark reminders as given. The two radio buttons
''' pick the mode: each switch reloads a DataSet through medsDB, and FillGridMedsGiven or
''' FillgridMedSchedule rebuilds the grid's columns for that table. Most actions hand their work to
''' other forms through shared globals: the chosen row ID goes into g_recordID, and g_mode,
''' g_requestingForm and g_navChoice are set before navigation.forwardNav or backwardNav is called.
''' Save and Delete both rely on grid column 0 holding the record ID, and the given-meds grid relies
''' on column 2 holding the medicine name.
''' </summary>
Public Class Frm1Meds
    ''' <summary>
    ''' manages admin of meds
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Private column As DataGridViewColumn = New DataGridViewTextBoxColumn
    Dim m_medicineName As String = String.Empty

    Dim m_requestingForm As String = String.Empty

    Dim dsMedsGiven As New DataSet
    Dim dsMeds As New DataSet

    Private Sub Frm1Meds_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Manage Meds"


            ' This runs before the radio button is set, so the title, icon, message and layout are
            ' in place before any data is loaded.
            Call SetFormCommonCode()


            ' Setting Checked raises rbMedsGiven_CheckedChanged when the button was not already
            ' checked, so the given-meds data can also be loaded from that handler.
            rbMedsGiven.Checked = True

            If rbMedsGiven.Checked Then
                If dsMeds IsNot Nothing Then
                    dsMeds.Clear()
                End If
                dgvMeds.ClearSelection()

                ' The table is always named "dtMeds" in both modes, so the fill methods and the
                ' row-count checks look it up under that name.
                dsMedsGiven = medsDB.GetMedsTaken("dtMeds")
                If dsMedsGiven IsNot Nothing AndAlso dsMedsGiven.Tables("dtMeds").Rows.Count > 0 Then
                    FillGridMedsGiven(dsMedsGiven)
                End If
                BtnSave.Enabled = False
            End If

            If rbReminders.Checked Then
                If dsMedsGiven IsNot Nothing Then
                    dsMedsGiven.Clear()
                End If
                dgvMeds.ClearSelection()

                dsMeds = medsDB.GetMedsSchedulePopulate("dtMeds")
                If dsMeds IsNot Nothing AndAlso dsMeds.Tables("dtMeds").Rows.Count > 0 Then
                    FillgridMedSchedule(dsMeds)
                End If
                BtnSave.Enabled = True
            End If


        Catch ex As Exception
            MessageBox.Show("Error occurred during form loading")

        End Try
    End Sub

    Private Sub SetFormCommonCode()

        ' Stores the width in a global, along with the identity, photo and message read below, so
        ' these values are shared with the other forms.
        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        Dim myIcon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = myIcon

        ' Drops the first four characters of the form name for the title bar, so "Frm1Meds"
        ' becomes "Meds"; a name shorter than four characters would throw here.
        Dim formname As String = Me.Name.Remove(0, 4)
        Me.Text = (My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formname)

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call CommonHelper.frmKeyDown(e, Me, Me.BtnClose, Me.BtnSave)
    End Sub

    ''' <summary>
    ''' The parameter is untyped and late-bound, so the table must contain ID, dateAdministered,
    ''' medicineName, thisDosageAndPrescription and notes; a missing column makes its With block
    ''' fail on Nothing.
    ''' </summary>
    Private Sub FillGridMedsGiven(dsMedsGiven)
        dgvMeds.ColumnHeadersDefaultCellStyle.Font =
      New Font(DefaultFont, FontStyle.Bold)

        ' Clearing first removes any columns left from the other mode, including the unbound
        ' "Given" check box column.
        dgvMeds.Columns.Clear()
        With dgvMeds
            .DataSource = dsMedsGiven.Tables("dtMeds")

            .RowHeadersVisible = True

            With dgvMeds.Columns("ID")
                .Visible = False
            End With

            With dgvMeds.Columns("dateAdministered")
                .Width = 150
                .HeaderText = "Date Administered"
            End With
            With dgvMeds.Columns("medicineName")
                .Width = 80
                .HeaderText = "Med"
            End With
            With dgvMeds.Columns("thisDosageAndPrescription")
                .Width = 125
                .HeaderText = "Dosage"
            End With
            With dgvMeds.Columns("notes")
                .Width = 175
                .HeaderText = "Notes"
            End With

        End With

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        ' Inside the loop, rows whose check box Value is still Nothing, which is how unticked new
        ' cells start, are skipped along with cells that are False.
        If CBool(validdata()) = True Then
            lblMessage.Text = String.Empty
            Dim flag As Boolean = False
            For i As Integer = 0 To dgvMeds.Rows.Count - 1
                Dim chk As DataGridViewCheckBoxCell = TryCast(dgvMeds.Rows(i).Cells("Given"), DataGridViewCheckBoxCell)
                If chk IsNot Nothing AndAlso chk.Value IsNot Nothing Then
                    Dim chkbox As Boolean = DirectCast(chk.Value, Boolean)
                    If chkbox Then
                        ' UpdateMedReminders takes no arguments, so each ticked row's ID reaches
                        ' it only through g_recordID, which is set just before each call.
                        g_recordID = CLng(dgvMeds(0, i).Value)
                        Call medsDB.UpdateMedReminders()
                        flag = True
                    End If
                End If
            Next
            ' If no box was ticked, the method stops here and the form stays open; otherwise the
            ' message is passed back to the previous form through g_message.
            If flag Then
                g_message = "Med Reminder(s) marked as given"
            Else
                lblMessage.Text = "You must check at least one 'Given' check box"
                Exit Sub

            End If


            g_requestingForm = Me.Name
            Call navigation.backwardNav()

        End If


    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' If the browser cannot be started, the exception is caught and a message box is
            ' shown, so a failed launch never ends the form.
            Process.Start("https://www.helpdocs.example/User-Guide-V2/adding_maintaining_records_of_medications_given.htm")
        Catch
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Function validdata()

        Return True

    End Function

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Reminders cannot be added in reminders mode; only the given-meds mode goes to the
        ' Frm1MedGiven form in "addNew" mode.
        If rbReminders.Checked = True Then
            lblMessage.Text = "Set med reminders thru prescriptions"
        Else
            g_mode = "addNew"
            g_requestingForm = Me.Name
            g_navChoice = "Frm1MedGiven"
            Call navigation.forwardNav(g_navChoice)

        End If

    End Sub

    ''' <summary>
    ''' Takes the first selected row in row order and reads the ID from column 0 and the medicine
    ''' name from column 2.
    ''' </summary>
    Private Sub getRecordID()
        For i As Integer = 0 To dgvMeds.Rows.Count - 1
            If dgvMeds.Rows(i).Selected = True Then
                g_recordID = CLng(dgvMeds(0, i).Value)
                m_medicineName = CStr(dgvMeds(2, i).Value)
                Exit For
            End If
        Next
    End Sub

    Private Sub dgvMedsGiven_DoubleClick(sender As Object, e As EventArgs) Handles dgvMeds.DoubleClick
        ' Double-clicking follows the same path as the Edit button, including its checks on how
        ' many rows are selected.
        Call BtnEdit_Click(sender, e)
    End Sub

    Private Sub FillgridMedSchedule(dsMeds)
        dgvMeds.ColumnHeadersDefaultCellStyle.Font =
      New Font(DefaultFont, FontStyle.Bold)

        dgvMeds.Columns.Clear()
        With dgvMeds
            .DataSource = dsMeds.Tables("dtMeds")

            ' The check box column is added after data binding, so it is unbound and appears after
            ' the table's own columns; Save finds it by its name "Given".
            column = New DataGridViewCheckBoxColumn
            column.Name = "Given"
            column.Width = 44
            dgvMeds.Columns.Add(column)

            With dgvMeds.Columns("ID")
                .Visible = False
            End With

            With dgvMeds.Columns("dueDate")
                .Width = 90
                .HeaderText = "Due Date"
            End With
            With dgvMeds.Columns("medicineName")
                .Width = 80
                .HeaderText = "Med"
            End With
            With dgvMeds.Columns("thisDosageAndPrescription")
                .Width = 100
                .HeaderText = "Dosage"
            End With
            With dgvMeds.Columns("notes")
                .Width = 267
                .HeaderText = "Instructions"
            End With

        End With

    End Sub

    Private Sub getAdministeredMeds()
        If dsMeds IsNot Nothing Then
            ' Clears the reminders data before reloading given meds, so the old schedule rows do
            ' not stay in the grid when the new query returns no rows and the fill step is
            ' skipped.
            dsMeds.Clear()
        End If
        dgvMeds.ClearSelection()

        dsMedsGiven = medsDB.GetMedsTaken("dtMeds")
        If dsMedsGiven IsNot Nothing AndAlso dsMedsGiven.Tables("dtMeds").Rows.Count > 0 Then
            FillGridMedsGiven(dsMedsGiven)
        End If

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If dgvMeds.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a med"
        ElseIf dgvMeds.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one med"
        Else
            For i As Integer = 0 To dgvMeds.RowCount - 1
                If dgvMeds.Rows(i).Selected = True Then
                    g_recordID = CLng(dgvMeds(0, i).Value)
                    Dim medicine As String = CStr(dgvMeds(2, i).Value)
                    ' Yes deletes and returns to the previous form; No falls through to Exit For
                    ' and leaves the record; Cancel leaves the method at once.
                    Select Case MessageBox.Show("Are you sure you want to delete this entry?",
                                                "Are you sure?",
                                                MessageBoxButtons.YesNoCancel,
                                                MessageBoxIcon.Question
                                                )
                        Case DialogResult.Yes
                            ' deleteMed, like UpdateMedReminders, has no parameters and acts on
                            ' g_recordID set two lines above.
                            Call medsDB.deleteMed()
                            If rbMedsGiven.Checked Then
                                g_message = medicine & " deleted"
                            ElseIf rbReminders.Checked Then
                                g_message = "Med reminder deleted"
                            End If

                            ' backwardNav is called before Close, with g_requestingForm set to
                            ' this form's name, so the next form can see which form it came from.
                            g_requestingForm = Me.Name
                            Call navigation.backwardNav()
                            Me.Close()
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                    Exit For

                End If
            Next

        End If

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Dim selectedCount As Integer = CInt(dgvMeds.SelectedRows.Count)

        Select Case selectedCount
            Case = 0
                lblMessage.Text = "Please select a row"
                Exit Sub
            ' With exactly one selected row, getRecordID fills g_recordID, and then Frm1MedGiven
            ' opens in "edit" mode for that record.
            Case = 1
                Call getRecordID()
                g_requestingForm = Me.Name
                g_mode = "edit"
                g_navChoice = "Frm1MedGiven"
                Call navigation.forwardNav(g_navChoice)

            Case > 1
                lblMessage.Text = "Please select only one med"
            Case Else


        End Select


        Return

    End Sub

    Private Sub rbReminders_CheckedChanged(sender As Object, e As EventArgs) Handles rbReminders.CheckedChanged
        g_message = String.Empty
        lblMessage.Text = String.Empty
        If dsMedsGiven IsNot Nothing Then
            dsMedsGiven.Clear()
        End If
        dgvMeds.ClearSelection()

        ' If the schedule query returns no rows, the grid is not refilled, but Save is still
        ' enabled below.
        dsMeds = medsDB.GetMedsSchedulePopulate("dtMeds")
        If dsMeds IsNot Nothing AndAlso dsMeds.Tables("dtMeds").Rows.Count > 0 Then
            FillgridMedSchedule(dsMeds)
        End If
        BtnSave.Enabled = True
    End Sub

    Private Sub rbMedsGiven_CheckedChanged(sender As Object, e As EventArgs) Handles rbMedsGiven.CheckedChanged
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Call getAdministeredMeds()
        ' Save is disabled in given-meds mode because that grid has no "Given" column for the Save
        ' loop to read.
        BtnSave.Enabled = False
    End Sub

    Private Sub BtnAttachments_Click(sender As Object, e As EventArgs) Handles BtnAttachments.Click
        ' Sets the attachment owner type to "Animal" before opening the attachments form;
        ' g_requestingForm is not updated here.
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        Call navigation.forwardNav(g_navChoice)
    End Sub

End Class
