''' <summary>
''' One procedure. With g_fromReminder the procedure reminder(s) in g_recordIDs are completed; in
''' "edit" mode the procedure g_recordID is changed or deleted; otherwise a new procedure is added for
''' the animal(s) in g_animalIDs.
''' </summary>
Public Class Frm1SingleProcedure

    Private m_requestingForm As String = String.Empty
    Private m_fromReminder As Boolean = False

    Private Sub Frm1SingleProcedure_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Procedure"
            SetFormCommonCode()
            m_fromReminder = g_fromReminder
            ' The list is filled before any kind text is set, so a reminder's or a record's kind
            ' can match one of its items.
            fillProceduresDropDownList()
            lblWeightMeasure.Text = "Weight in " & g_weightMeasure

            ' The modes are checked in this order, so reminder completion wins over g_mode: a
            ' leftover "edit" value is ignored while g_fromReminder is set. Only the edit branch
            ' leaves Delete enabled.
            If m_fromReminder Then
                lblTitle.Text = "Complete Procedure Reminder"
                ' Completing keeps the reminder's kind.
                cmbboxKind.Text = g_reminderKind
                cmbboxKind.Enabled = False
                dtpProcedureDate.Value = Today.Date
                TxtboxClinic.Text = g_clinicName
                BtnDelete.Enabled = False
            ElseIf g_mode = "edit" Then
                getInfo()
            Else
                dtpProcedureDate.Value = Today.Date
                TxtboxClinic.Text = g_clinicName
                BtnDelete.Enabled = False
            End If

            ' MaxDate is set after the value has been chosen. ValidData repeats the no-future rule
            ' at save time.
            dtpProcedureDate.MaxDate = Today.Date
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1SingleProcedure.Frm1SingleProcedure_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        ' Copies the shared globals for the current animal, and any pending message, into this
        ' form. A message set by a closed form appears here when this form loads.
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(My.Resources.myIcon)
        ' Drops the first four characters, so "Frm1SingleProcedure" becomes "SingleProcedure".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Only Close and Save are handed to the shared key handler; the remaining slots are passed
        ' as Nothing.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub fillProceduresDropDownList()
        ' Procedures are read for the current animal type in plural form. A Nothing result leaves
        ' the list empty and returns without error.
        Dim ds As DataSet = healthProceduresDB.GetProcedures(CStr(cAnimals.convertAnimalToPlural()), "dtProcedures")
        If ds Is Nothing Then Exit Sub
        For i As Integer = 0 To ds.Tables("dtProcedures").Rows.Count - 1
            cmbboxKind.Items.Add(ds.Tables("dtProcedures").Rows(i)("proced"))
        Next
    End Sub

    ''' <summary>
    ''' Database nulls become an empty string, so no text box is given DBNull. Any other value goes
    ''' through CStr.
    ''' </summary>
    Private Function textOf(value As Object) As String
        If IsDBNull(value) Then Return String.Empty
        Return CStr(value)
    End Function

    Private Sub getInfo()
        ' The query takes only a table name, so this form does not choose which record comes back.
        ' Only the first row is used, and an empty result leaves the fields as Load set them.
        Dim ds As DataSet = healthDB.GetAnimalHealthRecords("dtProcedures")
        If ds Is Nothing OrElse ds.Tables("dtProcedures").Rows.Count = 0 Then Exit Sub
        With ds.Tables("dtProcedures").Rows(0)
            cmbboxKind.Text = textOf(.Item("kind"))
            ' A date on or before 1900-01-01 counts as no date and the picker keeps its default.
            ' For example, 1900-01-01 is skipped and 1900-01-02 is shown.
            If IsDate(.Item("actionDate")) AndAlso CDate(.Item("actionDate")) > CDate("1900-01-01") Then dtpProcedureDate.Value = CDate(.Item("actionDate"))
            TxtboxVet.Text = textOf(.Item("veterinarian"))
            TxtboxClinic.Text = textOf(.Item("clinic"))
            ' A null, zero or negative weight leaves the box empty, so a stored 0 is not
            ' displayed.
            If Not IsDBNull(.Item("weight")) AndAlso .Item("weight") > 0 Then TxtboxWeight.Text = .Item("weight")
            TxtboxResults.Text = textOf(.Item("results"))
            TxtboxMicrochip.Text = textOf(.Item("microchipNumber"))
            TxtboxNotes.Text = textOf(.Item("notes"))
        End With
    End Sub

    Private Function ValidData() As Boolean
        ' The checks run in order and the first failure wins. The kind label turns red only for a
        ' missing kind and is reset once a kind is present.
        If cmbboxKind.Text.Trim.Length = 0 Then
            lblProcedureKind.ForeColor = Color.Red
            lblMessage.Text = "You must enter the procedure"
            cmbboxKind.Focus()
            Return False
        End If
        lblProcedureKind.ForeColor = SystemColors.ControlText
        ' An empty weight is allowed. Anything typed must pass IsNumeric, so the assignment in
        ' BtnSave_Click can convert it.
        If TxtboxWeight.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxWeight.Text) Then
            lblMessage.Text = "Weight must be numeric"
            TxtboxWeight.Focus()
            Return False
        End If
        If dtpProcedureDate.Value.Date > Today.Date Then
            lblMessage.Text = "Date cannot be in the future"
            dtpProcedureDate.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim rec As New cAnimalHealth
        rec.type = "Procedure"
        rec.status = "Complete"
        rec.sortOrder = 7
        rec.kind = cmbboxKind.Text.Trim
        rec.actionDate = dtpProcedureDate.Value.Date
        rec.veterinarian = TxtboxVet.Text.Trim
        rec.clinic = TxtboxClinic.Text.Trim
        ' A blank weight leaves rec.weight at whatever a new cAnimalHealth starts with.
        If TxtboxWeight.Text.Trim.Length > 0 Then rec.weight = TxtboxWeight.Text.Trim
        rec.results = TxtboxResults.Text.Trim
        rec.microchipNumber = TxtboxMicrochip.Text.Trim
        rec.notes = TxtboxNotes.Text.Trim

        ' ok starts True, so a reminder or animal list with no entries counts as success and the
        ' form still navigates back.
        Dim ok As Boolean = True
        If m_fromReminder Then
            For i As Integer = 0 To g_recordIDs.Count - 1
                ' Every reminder is completed with the same record. The loop stops at the first
                ' failure, and reminders completed before it stay completed.
                ok = healthDB.CompleteProcedureReminder(rec, CInt(g_recordIDs(i)))
                If Not ok Then Exit For
            Next
            ' The global flag is cleared before ok is checked, so it is off even when a failure
            ' keeps the form open; m_fromReminder still holds the mode for another try.
            g_fromReminder = False
            g_message = If(g_recordIDs.Count = 1, "Procedure reminder completed", "Procedure reminders completed")
        ElseIf g_mode = "edit" Then
            ok = healthDB.UpdateProcedure(rec, CInt(g_recordID))
            g_message = "Procedure modified"
        Else
            ' One new record is inserted per animal in g_animalIDs. InsertAnimalHealthRecord
            ' receives only rec, so g_animalID is set to each animal just before its insert.
            For eachID As Integer = 0 To g_animalIDs.Count - 1
                g_animalID = g_animalIDs(eachID)
                ok = healthDB.InsertAnimalHealthRecord(rec)
                If Not ok Then Exit For
            Next
            g_message = "Procedure saved"
        End If

        ' On failure the success message is dropped and the form stays open with the user's input
        ' intact.
        If Not ok Then
            g_message = String.Empty
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' g_message is set before navigating back so the screen that loads next can show it in its
        ' message label.
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        ' Only Yes goes on; No, Cancel and closing the box all keep the record.
        If MessageBox.Show("Are you sure you want to delete this procedure?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If
        ' Whether or not the delete succeeds, a message is set and the form navigates back.
        If healthDB.DeleteRecord(CInt(g_recordID)) Then
            g_message = "Procedure deleted"
        Else
            g_message = "Procedure not deleted"
        End If
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag keeps a later opening of this form, whose Load reads g_fromReminder,
        ' from starting in reminder mode.
        g_fromReminder = False
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
