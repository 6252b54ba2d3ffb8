''' <summary>
''' One vaccination. With g_fromReminder the reminder(s) in g_recordIDs (one per animal in
''' g_animalIDs) are completed as given vaccinations; in "edit" mode the vaccination g_recordID is
''' changed or deleted.
''' </summary>
Public Class Frm1SingleVaccination

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Vaccine rows are kept for the form's lifetime. The kind handler reads them by the combo
    ''' box's selected index, so row order and item order must match.
    ''' </summary>
    Private dsVaccines As New DataSet
    ''' <summary>
    ''' Reminder mode is captured at load because BtnSave_Click clears g_fromReminder after a
    ''' successful completion, while Save still needs the mode.
    ''' </summary>
    Private m_fromReminder As Boolean = False

    Private Sub Frm1SingleVaccination_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Vaccination"
            SetFormCommonCode()
            m_fromReminder = g_fromReminder
            ' The vaccine list is loaded before getInfo so the stored kind can select an item. The
            ' history grid is bound in every mode.
            fillVaccinesDropDownList()
            getVaccinationHistory()

            ' With neither reminder mode nor "edit", no fields are filled and the form opens
            ' blank.
            If m_fromReminder Then
                lblTitle.Text = "Complete Vaccination Reminder"
                ' The first reminder shows the kind they share; the date is today unless changed.
                g_recordID = g_recordIDs(0)
                ' getInfo and getLastVaccination take no ID, so the first reminder and its animal
                ' are placed in the globals before either is called.
                g_animalID = g_animalIDs(0)
                getInfo()
                ' This runs after getInfo, which would otherwise leave the reminder's stored date
                ' in the picker.
                dtpVaccinationDate.Value = Today.Date
                ' This runs after getInfo so that it only supplies a vet the reminder left blank.
                getLastVaccination()
                BtnDelete.Enabled = False
            ElseIf g_mode = "edit" Then
                getInfo()
                ' Only edit mode looks up when the next dose is due.
                getNextDue()
            End If

            dtpVaccinationDate.MaxDate = Today.Date
            cmbboxKind.Select()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1SingleVaccination.Frm1SingleVaccination_Load: " & ex.Message & " : " & ex.StackTrace)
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
        ' Drops the first four characters, so "Frm1SingleVaccination" becomes "SingleVaccination".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub fillVaccinesDropDownList()
        dsVaccines = vaccinesDB.GetVaccinesByAnimalType("dtVaccines", CStr(cAnimals.convertAnimalToPlural()))
        If dsVaccines Is Nothing Then Exit Sub
        For i As Integer = 0 To dsVaccines.Tables("dtVaccines").Rows.Count - 1
            cmbboxKind.Items.Add(dsVaccines.Tables("dtVaccines").Rows(i)("kind"))
        Next
    End Sub

    Private Sub getVaccinationHistory()
        ' The returned table is bound directly. The columns renamed below must exist in it; a
        ' missing one throws, and Load's handler logs the error.
        Dim ds As DataSet = healthDB.GetVaccinationHistory("dtVaccinationHistory")
        If ds Is Nothing Then Exit Sub
        dgvVaccinationHistory.DataSource = ds.Tables("dtVaccinationHistory")
        dgvVaccinationHistory.Columns("ID").Visible = False
        dgvVaccinationHistory.Columns("actionDate").HeaderText = "Date"
        dgvVaccinationHistory.Columns("kind").HeaderText = "Kind"
        dgvVaccinationHistory.Columns("clinic").HeaderText = "Clinic"
        dgvVaccinationHistory.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills the fields from the record g_recordID: the vaccination, or the reminder to complete.
    ''' </summary>
    Private Sub getInfo()
        Dim ds As DataSet = healthDB.GetVaccinationRecord("dtVaccinationRecord")
        If ds Is Nothing OrElse ds.Tables("dtVaccinationRecord").Rows.Count = 0 Then Exit Sub
        With ds.Tables("dtVaccinationRecord").Rows(0)
            ' If this text selects a list item, the kind handler fills manufacturer, serial and
            ' expiration from the vaccine list. The lines after it then overwrite those fields
            ' with the record's own values, even empty ones.
            cmbboxKind.Text = textOf(.Item("kind"))
            ' As in the procedure form, a date not after 1900-01-01 counts as absent and the
            ' picker keeps its value.
            If IsDate(.Item("actionDate")) AndAlso CDate(.Item("actionDate")) > CDate("1900-01-01") Then dtpVaccinationDate.Value = CDate(.Item("actionDate"))
            TxtboxManufacturer.Text = textOf(.Item("vaccineManufacturer"))
            TxtboxSerialNumber.Text = textOf(.Item("vaccineSerialNumber"))
            If IsDate(.Item("vaccineExpirationDate")) AndAlso CDate(.Item("vaccineExpirationDate")) > CDate("1900-01-01") Then dtpExpirationDate.Value = CDate(.Item("vaccineExpirationDate"))
            TxtboxTagNumber.Text = textOf(.Item("tagNumber"))
            TxtboxVet.Text = textOf(.Item("veterinarian"))
            TxtboxClinic.Text = textOf(.Item("clinic"))
            TxtboxLocation.Text = textOf(.Item("administeredLocation"))
            TxtboxDepth.Text = textOf(.Item("administeredDepth"))
            TxtboxNotes.Text = textOf(.Item("notes"))
        End With
    End Sub

    Private Function textOf(value As Object) As String
        If IsDBNull(value) Then Return String.Empty
        Return CStr(value)
    End Function

    ''' <summary>
    ''' A completed reminder keeps no vet or clinic; those of the last vaccination are the likely ones.
    ''' </summary>
    Private Sub getLastVaccination()
        ' Clinic precedence runs as follows: a non-empty clinic on the last vaccination wins,
        ' otherwise the text already loaded, otherwise g_clinicName. For example, a reminder with
        ' no clinic and a last vaccination at "North" gives "North".
        If TxtboxClinic.Text = String.Empty Then TxtboxClinic.Text = g_clinicName
        Dim ds As DataSet = healthDB.GetLastVaccination("dtLastVaccination")
        If ds IsNot Nothing AndAlso ds.Tables("dtLastVaccination").Rows.Count > 0 Then
            With ds.Tables("dtLastVaccination").Rows(0)
                ' The vet is filled only while still empty, unlike the clinic below, which
                ' replaces any loaded value.
                If TxtboxVet.Text = String.Empty Then TxtboxVet.Text = textOf(.Item("veterinarian"))
                If Not IsDBNull(.Item("clinic")) AndAlso CStr(.Item("clinic")) <> String.Empty Then TxtboxClinic.Text = .Item("clinic")
            End With
        End If
    End Sub

    Private Sub getNextDue()
        ' Looks up the reminder tied to g_recordID. With no row, or with a due date that is not a
        ' date, the label keeps its current text.
        Dim ds As DataSet = healthDB.getReminderRecordFromVaccinationRecord("dtReminderRecord", g_recordID)
        If ds IsNot Nothing AndAlso ds.Tables("dtReminderRecord").Rows.Count > 0 AndAlso IsDate(ds.Tables("dtReminderRecord").Rows(0)("dueDate")) Then
            lblNextDue.Text = "Next due " & CDate(ds.Tables("dtReminderRecord").Rows(0)("dueDate")).ToShortDateString
        End If
    End Sub

    Private Sub cmbboxKind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbboxKind.SelectedIndexChanged
        ' SelectedIndex is -1 when no list item is selected, for example when the typed text
        ' matches no item.
        If cmbboxKind.SelectedIndex < 0 Then Exit Sub
        ' This relies on fillVaccinesDropDownList adding one item per row in row order, so item N
        ' is row N.
        With dsVaccines.Tables("dtVaccines").Rows(cmbboxKind.SelectedIndex)
            TxtboxManufacturer.Text = textOf(.Item("vaccineManufacturer"))
            TxtboxSerialNumber.Text = textOf(.Item("vaccineSerialNumber"))
            ' An expiration that is not a date leaves the picker unchanged, so it can still show a
            ' previously selected vaccine's date.
            If IsDate(.Item("expirationDate")) Then dtpExpirationDate.Value = CDate(.Item("expirationDate"))
        End With
    End Sub

    Private Function ValidData() As Boolean
        If cmbboxKind.Text.Trim.Length = 0 Then
            lblVaccinationKind.ForeColor = Color.Red
            lblMessage.Text = "You must enter the vaccination type"
            cmbboxKind.Focus()
            Return False
        End If
        lblVaccinationKind.ForeColor = SystemColors.ControlText
        If dtpVaccinationDate.Value.Date > Today.Date Then
            lblMessage.Text = "Date cannot be in the future"
            dtpVaccinationDate.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim rec As New cAnimalHealth
        rec.kind = cmbboxKind.Text.Trim
        rec.actionDate = dtpVaccinationDate.Value.Date
        rec.vaccineManufacturer = TxtboxManufacturer.Text.Trim
        rec.vaccineSerialNumber = TxtboxSerialNumber.Text.Trim
        ' The expiration picker always holds a value, so a date is stored even when none was
        ' loaded.
        rec.vaccineExpirationDate = dtpExpirationDate.Value.Date
        rec.tagNumber = TxtboxTagNumber.Text.Trim
        rec.veterinarian = TxtboxVet.Text.Trim
        rec.clinic = TxtboxClinic.Text.Trim
        rec.administeredLocation = TxtboxLocation.Text.Trim
        rec.administeredDepth = TxtboxDepth.Text.Trim
        rec.notes = TxtboxNotes.Text.Trim

        ' Reminder mode reads g_recordIDs and g_animalIDs in step, so g_animalIDs needs an entry
        ' at every index that g_recordIDs has.
        If m_fromReminder Then
            ' Each reminder becomes the completed vaccination of its animal.
            For i As Integer = 0 To g_recordIDs.Count - 1
                g_recordID = g_recordIDs(i)
                g_animalID = g_animalIDs(i)
                ' The call takes only rec, so the globals set just above carry the reminder and
                ' the animal. The loop stops at the first failure; earlier completions remain and
                ' g_fromReminder stays set.
                If Not healthDB.CompleteVaccinationReminder(rec) Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Next
            g_fromReminder = False
            g_message = If(g_recordIDs.Count = 1, "Vaccination reminder completed", "Vaccination reminders completed")
        Else
            ' Edit mode also passes only rec; no record ID is given to the call.
            If Not healthDB.UpdateVaccination(rec) Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = "Vaccination modified"
        End If

        ' g_message is set before navigating back so the next screen's load can display it.
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        ' Only Yes continues; any other answer keeps the vaccination.
        If MessageBox.Show("Are you sure you want to delete this vaccination?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If
        If healthDB.DeleteRecord(CInt(g_recordID)) Then
            ' Its reminders go with it.
            healthDB.DeleteReminderRecords()
            g_message = "Vaccination and any related reminder deleted"
        Else
            g_message = "Vaccination not deleted"
        End If
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag stops the next opening of this form from starting in reminder mode.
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
