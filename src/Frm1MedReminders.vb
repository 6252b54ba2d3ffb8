''' <summary>
''' Lists the medicine reminders for the date picked in dtpMedDates and lets the user tick a Given
''' box on each row. The user can then mark ticked reminders as given, delete them, or open a report
''' for the date. On load, common form setup runs first, then dgvMedRemindersPopulate fetches a
''' DataSet through MedsDB. Only when that DataSet has rows does FillgridMedReminders bind the grid
''' and add the Given checkbox column. Changing the date removes that added column before
''' repopulating, so each refill adds exactly one. Save, Close and Delete count ticked Given cells
''' the same way, and Save and Delete report back through g_message before backwardNav and Close.
''' </summary>
Public Class Frm1MedReminders
    ''' <summary>
    ''' Replaced on every populate, and read by FillgridMedReminders and getMedReminder through the
    ''' table name "dtMedReminders".
    ''' </summary>
    Dim dsMedReminders As New DataSet
    'https://www.aspforums.net/Threads/209170/Move-within-DataSet-with-VBNET/
    Dim column As DataGridViewColumn = New DataGridViewTextBoxColumn
    Dim medRecords As Object
    Dim z As Integer = 0
    ''' <summary>
    ''' Filled from g_requestingForm in SetFormCommonCode.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1MedReminders_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Med Reminders"
            ' Setup runs before the grid is filled, so the title and message labels are placed
            ' before any data arrives.
            SetFormCommonCode()
            dgvMedRemindersPopulate()
            SetInitialValues()
        Catch ex As Exception
            ' The log gets the full message and stack trace, while the user sees only a generic
            ' notice.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1MedReminders.Frm1MedReminders_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' paramters for CommonControlLocations()
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        BtnClose.Select()

        Dim ico As Icon
        ico = New Icon(myIcon)
        Me.Icon = ico

        ' Drops the first four characters of the form name for the window caption, so
        ' "Frm1MedReminders" shows as "MedReminders".
        Dim chk As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & chk

        'locations for lblTitle, lblMessage (only one line of label text will be displayed or centered on the form); if 2 control names are the same, then one line of text; commonControlLocationOne handles spacing if there are 2 lines of text. this should handle form width if form is maximized or not.
        'one line of text control location and set focus that automatically includes 2 line of text if necessary
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub dgvMedRemindersPopulate()
        ' Date strips the time part, so the lookup is made with midnight of the chosen day.
        Dim medDate As DateTime = dtpMedDates.Value.Date
        ' get meds from today (medDate) to *******
        dsMedReminders = MedsDB.GetMedRemindersPopulate("dtMedReminders", medDate)
        ' With no rows, the grid is not rebound and no Given column is added.
        If (dsMedReminders.Tables("dtMedReminders").Rows.Count > 0) Then
            FillgridMedReminders()
        End If
    End Sub

    Private Sub FillgridMedReminders()
        dgvMedReminders.ColumnHeadersDefaultCellStyle.Font = New Font(DataGridView.DefaultFont, FontStyle.Bold)
        With dgvMedReminders
            .DataSource = dsMedReminders.Tables("dtMedReminders")
            .RowHeadersVisible = False
        End With
        ' create checkbox column for 'given' checkbox
        column = New DataGridViewCheckBoxColumn
        column.Name = "Given"
        column.Width = 40
        dgvMedReminders.Columns.Add(column)
        ' The names below must match the column names of the table MedsDB returns.
        If dgvMedReminders.RowCount > 0 Then
            With dgvMedReminders.Columns("ID")
                .Visible = False
            End With
            With dgvMedReminders.Columns("animalName")
                .HeaderText = "Name"
                .Width = 80
            End With
            With dgvMedReminders.Columns("animal")
                .HeaderText = "Animal"
                .Width = 60
            End With
            With dgvMedReminders.Columns("medicineName")
                .Width = 75
                .HeaderText = "Medicine"
            End With
            With dgvMedReminders.Columns("thisDosageAndPrescription")
                .Width = 135
                .HeaderText = "Dosage"
            End With
            With dgvMedReminders.Columns("notes")
                .Width = 200
                .HeaderText = "Instructions"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copies three fields of row Z into the late-bound medRecord and shortens them for display.
    ''' The limits are 15, 13 and 30 characters, and anything longer is cut and gets "...", so a
    ''' 20-character animal name becomes 15 characters plus "..." (18 in all). The parameter Z
    ''' shadows the field z.
    ''' </summary>
    Private Function getMedReminder(medRecord, Z)
        medRecord.animalName = dsMedReminders.Tables("dtMedReminders").Rows(Z)("animalName")
        medRecord.medicineName = dsMedReminders.Tables("dtMedReminders").Rows(Z)("medicineName")
        medRecord.thisDosageAndPrescription = dsMedReminders.Tables("dtMedReminders").Rows(Z)("thisDosageAndPrescription")
        If Len(medRecord.animalName) > 15 Then
            medRecord.animalName = Strings.Left(medRecord.animalName, 15)
            medRecord.animalName = medRecord.animalName & "..."
        End If
        If Len(medRecord.medicineName) > 13 Then
            medRecord.medicineName = Strings.Left(medRecord.medicineName, 13)
            medRecord.medicineName = medRecord.medicineName & "..."
        End If
        If Len(medRecord.thisDosageAndPrescription) > 30 Then
            medRecord.thisDosageAndPrescription = Strings.Left(medRecord.thisDosageAndPrescription, 30)
            medRecord.thisDosageAndPrescription = medRecord.thisDosageAndPrescription & "..."
        End If
        Return medRecord
    End Function

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key handling is delegated, with BtnClose and BtnSave passed as the buttons it may act
        ' on.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' An empty selection is checked before the date, so that message wins when both apply. Today's
    ''' date counts as valid and only later dates are refused.
    ''' </summary>
    Private Function ValidData(selectCount As Integer) As Boolean
        If selectCount = 0 Then
            lblMessage.Text = "You must check at least one reminder"
            Return False
        ElseIf dtpMedDates.Value.Date > Today Then
            lblMessage.Text = "Future med cannot be marked as given"
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub SetInitialValues()
    End Sub

    ''' <summary>
    ''' Always reports no changes.
    ''' </summary>
    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub chkboxAllGiven_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxAllGiven.CheckedChanged
        ' Only the Checked state ticks every row, and any other state clears them all.
        If chkboxAllGiven.CheckState = CheckState.Checked Then
            For Each row As DataGridViewRow In dgvMedReminders.Rows
                Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Given"), DataGridViewCheckBoxCell)
                checkBoxCell.Value = True
            Next
        Else
            For Each row As DataGridViewRow In dgvMedReminders.Rows
                Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Given"), DataGridViewCheckBoxCell)
                checkBoxCell.Value = False
            Next
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Dim timesChecked As Integer = 0
        ' determine if any boxes are checked
        For Each row As DataGridViewRow In dgvMedReminders.Rows
            Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Given"), DataGridViewCheckBoxCell)
            ' A cell never touched has a Value of Nothing and counts as unticked.
            If checkBoxCell IsNot Nothing AndAlso checkBoxCell.Value IsNot Nothing AndAlso CBool(checkBoxCell.Value) = True Then
                timesChecked = timesChecked + 1
            End If
        Next
        If timesChecked > 0 Then
            ' Cancel, or closing the dialog, matches no Case, so the form stays open. Yes hands
            ' over to BtnSave_Click, which closes only if validation passes.
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    backwardNav()
                    Me.Close()
            End Select
        Else
            ' With nothing ticked, the form closes without calling backwardNav, unlike the No
            ' branch above.
            g_message = String.Empty
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim selectCount As Integer = 0
        Dim idx As Integer = 0
        ' Sized to the row count so every row could be ticked. Only the first selectCount entries
        ' get filled, which is why the count is passed along with the array.
        Dim ids(dgvMedReminders.Rows.Count - 1) As Integer
        ' get ids of checked boxes
        For Each row As DataGridViewRow In dgvMedReminders.Rows
            Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Given"), DataGridViewCheckBoxCell)
            If checkBoxCell IsNot Nothing AndAlso checkBoxCell.Value IsNot Nothing AndAlso CBool(checkBoxCell.Value) = True Then
                ' For Each gives no row index, so idx tracks it, and the ID is read from grid
                ' column 0, not by name as BtnDelete_Click does. For example, with three rows and
                ' the last two ticked, ids becomes {id2, id3, 0} and selectCount is 2.
                ids(selectCount) = dgvMedReminders(0, idx).Value
                selectCount = selectCount + 1
            End If
            idx = idx + 1
        Next
        Dim isValid As Boolean = ValidData(selectCount)
        If (isValid = True) Then
            Dim isUpdated As Boolean = MedsDB.UpdateMedReminders(ids, selectCount)
            If (isUpdated = True) Then
                g_message = "Med records updated"
            Else
                g_message = "Error - Med records not updated"
            End If
            ' Runs whether or not the update succeeded, and g_message carries the outcome to the
            ' next screen.
            backwardNav()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the reminders whose Given box is ticked, the rows the screen lets the user pick.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim ids As New List(Of Integer)
        For Each row As DataGridViewRow In dgvMedReminders.Rows
            Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Given"), DataGridViewCheckBoxCell)
            If checkBoxCell IsNot Nothing AndAlso checkBoxCell.Value IsNot Nothing AndAlso CBool(checkBoxCell.Value) = True Then
                ' IDs are read by column name, so they hold even if the column order changes.
                ids.Add(row.Cells("ID").Value)
            End If
        Next
        If ids.Count = 0 Then
            lblMessage.Text = "You must check at least one reminder"
            Exit Sub
        End If
        ' Only Yes deletes, and No and Cancel both leave the form open with the ticks unchanged.
        If MessageBox.Show("Are you sure you want to delete this reminder(s)?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
            For Each id As Integer In ids
                ' DeleteMedReminders takes its target from the global g_recordID, so it must be
                ' set before each call.
                g_recordID = id
                MedsDB.DeleteMedReminders()
            Next
            g_message = "Med reminder(s) deleted"
            backwardNav()
            Me.Close()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        ' The report gets its date through this global, set before ForwardNav.
        g_dateForTodaysMeds = dtpMedDates.Value.Date
        g_navChoice = "Frm1MedRemindersReport"
        ForwardNav(g_navChoice)
    End Sub

    Private Sub dtpMedDates_ValueChanged(sender As Object, e As EventArgs) Handles dtpMedDates.ValueChanged
        ' Removing the previously added column first stops each date change from adding another
        ' Given column.
        If (dgvMedReminders.Columns.Contains(column)) Then
            dgvMedReminders.Columns.Remove(column)
        End If
        ' Empties the current DataSet before dgvMedRemindersPopulate replaces it with fresh
        ' results.
        dsMedReminders.Clear()
        dgvMedRemindersPopulate()
    End Sub

End Class
