''' <summary>
''' Adds a prescription for the animal(s) in g_animalIDs, with its med reminders: meds_Table rows not
''' yet given, one per dose from the prescription date on. Prescriptions cannot be edited, only
''' deleted (Frm1ViewPrescription). Opened from Frm1Prescriptions and from Frm1SOAP's Prescribe button
''' (g_senderButton = "Meds", g_recordID = the SOAP), whose plan then names the prescription.
''' </summary>
Public Class Frm1Prescription

    Private m_requestingForm As String = String.Empty
    Private m_fromSOAP As Boolean = False
    Private m_SOAPRecordID As Long = 0

    Private Sub Frm1Prescription_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Prescription"
            SetFormCommonCode()

            ' The flag needs both the Meds sender button and Frm1SOAP as requester. g_senderButton
            ' is cleared right after reading, so a later form does not take it as its own.
            m_fromSOAP = (g_senderButton = "Meds" AndAlso g_requestingForm = "Frm1SOAP")
            g_senderButton = String.Empty

            fillMedsListBox()

            lblWeightMeasure.Text = "Weight in " & g_weightMeasure
            TxtboxVet.Text = g_userName
            TxtboxClinic.Text = g_clinicName
            TxtboxOtherMed.Enabled = False
            chkboxAddToSavedMeds.Enabled = False
            ' At least one dose a day is enforced, so each daily reminder date gets at least one
            ' row.
            numUpDwnTimesPerDay.Minimum = 1
            numUpDwnTimesPerDay.Value = 1

            If m_fromSOAP Then
                ' The SOAP's weight is the animal's weight at this exam.
                m_SOAPRecordID = g_recordID
                Dim ds As DataSet = healthDB.GetSOAPRecord("dtSOAPRecord", m_SOAPRecordID)
                If ds IsNot Nothing AndAlso ds.Tables("dtSOAPRecord").Rows.Count > 0 Then
                    ' A NULL or non-positive SOAP weight leaves the weight box empty.
                    If Not IsDBNull(ds.Tables("dtSOAPRecord").Rows(0)("weight")) AndAlso ds.Tables("dtSOAPRecord").Rows(0)("weight") > 0 Then
                        TxtboxWeight.Text = ds.Tables("dtSOAPRecord").Rows(0)("weight")
                    End If
                End If
            End If

            ' The picker is limited to the range from g_birthDate through today. ValidData repeats
            ' the future-date check.
            dtpPrescriptionDate.Value = Today.Date
            dtpPrescriptionDate.MaxDate = Today.Date
            dtpPrescriptionDate.MinDate = g_birthDate

            BtnSave.Focus()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Prescription.Frm1Prescription_Load: " & ex.Message & " : " & ex.StackTrace)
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
        ' Drops the first four characters of the form name, so "Frm1Prescription" becomes
        ' "Prescription".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub fillMedsListBox()
        Dim ds As DataSet = medicinesDB.GetMedicines("dtMedicines")
        If ds Is Nothing Then Exit Sub
        For i As Integer = 0 To ds.Tables("dtMedicines").Rows.Count - 1
            lstboxMedicines.Items.Add(ds.Tables("dtMedicines").Rows(i).Item("medicineName"))
        Next
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Other Med takes precedence: when it is checked, the typed name is used even if a list item
    ''' is selected. With neither, the result is empty and ValidData rejects it.
    ''' </summary>
    Private Function medicineName() As String
        If chkboxOtherMed.Checked Then
            Return TxtboxOtherMed.Text.Trim
        ElseIf lstboxMedicines.SelectedItem IsNot Nothing Then
            Return CStr(lstboxMedicines.SelectedItem)
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure; a field that passes has its label colour
    ''' reset to ControlText. The weight may be blank but not non-numeric. A time increment is
    ''' needed only when the duration is above zero.
    ''' </summary>
    Private Function ValidData() As Boolean
        If medicineName() = String.Empty Then
            lblMessage.Text = "Medicine is required"
            lblMedicine.ForeColor = Color.Red
            Return False
        End If
        lblMedicine.ForeColor = SystemColors.ControlText
        If TxtboxDosage.Text.Trim = String.Empty Then
            lblMessage.Text = "Dosage is required"
            lblDosage.ForeColor = Color.Red
            TxtboxDosage.Select()
            Return False
        End If
        lblDosage.ForeColor = SystemColors.ControlText
        If TxtboxWeight.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxWeight.Text) Then
            lblMessage.Text = "Weight must be numeric"
            TxtboxWeight.Select()
            Return False
        End If
        If dtpPrescriptionDate.Value.Date > Today.Date Then
            lblMessage.Text = "Date cannot be in the future"
            dtpPrescriptionDate.Select()
            Return False
        End If
        If numUpDwnDuration.Value > 0 AndAlso lstboxTimeFactor.SelectedItems.Count = 0 Then
            lblMessage.Text = "You must indicate a time increment"
            lstboxTimeFactor.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The day after the last reminder: the prescription date plus the chosen number of Days, Weeks
    ''' or Months.
    ''' </summary>
    Private Function reminderEndDate(startDate As Date) As Date
        ' Example: 3 March with 2 Weeks gives 17 March. 31 January with 1 Months gives the last
        ' day of February, since AddMonths clips to the month's length. Any selection other than
        ' Weeks or Months counts as days.
        Dim n As Integer = CInt(numUpDwnDuration.Value)
        Select Case CStr(lstboxTimeFactor.SelectedItem)
            Case "Weeks"
                Return startDate.AddDays(7 * n)
            Case "Months"
                Return startDate.AddMonths(n)
            Case Else
                Return startDate.AddDays(n)
        End Select
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        ' The health record is built once and inserted for each animal. Its kind joins medicine
        ' and dosage, for example "Med A - 5 ml".
        Dim rec As New cAnimalHealth
        rec.type = "Prescription"
        rec.status = "Complete"
        rec.sortOrder = 4
        rec.actionDate = dtpPrescriptionDate.Value.Date
        If TxtboxWeight.Text.Trim.Length > 0 Then rec.weight = TxtboxWeight.Text.Trim
        rec.veterinarian = TxtboxVet.Text.Trim
        rec.clinic = TxtboxClinic.Text.Trim
        rec.kind = medicineName() & " - " & TxtboxDosage.Text.Trim
        rec.notes = TxtboxNotes.Text.Trim
        If m_fromSOAP Then rec.SOAPRecordID = m_SOAPRecordID

        ' A monthly medicine gets one reminder a month; any other one reminder a dose a day.
        Dim monthly As Boolean = False
        ' A typed name that is not in the saved medicines, or a NULL monthlyMed, counts as not
        ' monthly.
        Dim dsMedicine As DataSet = medicinesDB.GetMedicineByName("dtMedicine", medicineName())
        If dsMedicine IsNot Nothing AndAlso dsMedicine.Tables("dtMedicine").Rows.Count > 0 Then
            If Not IsDBNull(dsMedicine.Tables("dtMedicine").Rows(0)("monthlyMed")) Then
                monthly = CBool(dsMedicine.Tables("dtMedicine").Rows(0)("monthlyMed"))
            End If
        End If

        Dim startDate As Date = dtpPrescriptionDate.Value.Date
        ' A zero duration leaves endDate equal to startDate, so the reminder loop does not run and
        ' only the prescription record is saved.
        Dim endDate As Date = startDate
        If numUpDwnDuration.Value > 0 Then endDate = reminderEndDate(startDate)

        For eachID As Integer = 0 To g_animalIDs.Count - 1
            ' g_animalID is switched for each animal before InsertAnimalHealthRecord and
            ' GetPrescriptionRecordNumber, which take no animal argument.
            g_animalID = g_animalIDs(eachID)

            ' A failed insert stops at that animal. Records already saved for earlier animals
            ' remain, and the form stays open.
            If Not healthDB.InsertAnimalHealthRecord(rec) Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim prescriptionID As Long = 0
            ' The prescription ID is read right after the insert and links the reminders to that
            ' record. If no row comes back, the reminders carry 0.
            Dim dsID As DataSet = healthDB.GetPrescriptionRecordNumber("dtPrescriptionRecord")
            If dsID IsNot Nothing AndAlso dsID.Tables("dtPrescriptionRecord").Rows.Count > 0 Then
                prescriptionID = dsID.Tables("dtPrescriptionRecord").Rows(0)("ID")
            End If

            Dim med As New cMed
            med.prescriptionRecordNo = prescriptionID
            med.animalID = g_animalID
            med.animalName = g_animalName
            med.medicineName = medicineName()
            med.thisDosageAndPrescription = TxtboxDosage.Text.Trim
            med.notes = TxtboxNotes.Text.Trim
            med.veterinarian = rec.veterinarian
            med.clinic = rec.clinic
            med.administered = False
            med.monthlyMed = monthly

            Dim dueDate As Date = startDate
            ' Reminders fall due from startDate up to, but not including, endDate. Example: 5 Days
            ' at 2 a day gives 10 reminders over five dates, and 3 Months of a monthly medicine
            ' from 15 January gives 15 January, February and March. A monthly medicine with a Days
            ' duration shorter than a month still gets one reminder on the start date.
            Do While dueDate < endDate
                med.dueDate = dueDate
                If monthly Then
                    healthDB.InsertMonthlyMeds(med)
                    dueDate = dueDate.AddMonths(1)
                Else
                    For dose As Integer = 1 To CInt(numUpDwnTimesPerDay.Value)
                        medsDB.InsertMedReminder(med, med)
                    Next
                    dueDate = dueDate.AddDays(1)
                End If
            Loop
        Next

        ' A typed medicine joins the saved list only when both boxes are checked, and only after
        ' every animal's records are saved.
        If chkboxAddToSavedMeds.Checked AndAlso chkboxOtherMed.Checked Then
            Dim oMedicine As New cMedicine
            oMedicine.medicineName = TxtboxOtherMed.Text.Trim
            medicinesDB.InsertMedicine(oMedicine)
        End If

        If m_fromSOAP Then
            ' The SOAP's plan names what was prescribed.
            Dim plan As String = String.Empty
            Dim ds As DataSet = healthDB.GetSOAPRecord("dtSOAPRecord", m_SOAPRecordID)
            If ds IsNot Nothing AndAlso ds.Tables("dtSOAPRecord").Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables("dtSOAPRecord").Rows(0)("soapPlan")) Then
                plan = ds.Tables("dtSOAPRecord").Rows(0)("soapPlan")
            End If
            ' The new line is appended to the stored plan. Trim drops the leading line break when
            ' the plan was empty, so the plan then starts with "Prescription:".
            healthDB.UpdateSOAPPlan((plan & vbNewLine & "Prescription: " & rec.kind).Trim, m_SOAPRecordID)
        End If

        ' g_message is set before backwardNav, so the returning screen can show it.
        g_message = "Prescription saved"
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing discards the entry without asking and clears g_message.
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    ''' <summary>
    ''' Saved list and Other Med are exclusive; adding to the saved list is offered only for a typed
    ''' name.
    ''' </summary>
    Private Sub chkboxOtherMed_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxOtherMed.CheckedChanged
        If chkboxOtherMed.Checked Then
            ' Because the list selection is cleared, unchecking Other Med leaves no medicine
            ' chosen until one is picked again.
            lstboxMedicines.SelectedItems.Clear()
            lstboxMedicines.Enabled = False
            TxtboxOtherMed.Enabled = True
            chkboxAddToSavedMeds.Enabled = True
        Else
            lstboxMedicines.Enabled = True
            TxtboxOtherMed.Enabled = False
            chkboxAddToSavedMeds.Enabled = False
        End If
    End Sub

End Class
