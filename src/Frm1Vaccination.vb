''' <summary>
''' Records a vaccination given to the animal(s) in g_animalIDs. Picking one of the rescue's vaccines
''' for this animal type fills in its maker, serial number and expiration date.
''' </summary>
Public Class Frm1Vaccination

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Vaccines for this animal type. Its row order matches cmbboxKind's items, which
    ''' cmbboxKind_SelectedIndexChanged relies on.
    ''' </summary>
    Private dsVaccines As New DataSet

    Private Sub Frm1Vaccination_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Vaccination"
            SetFormCommonCode()
            fillVaccinesDropDownList()
            getLastVaccination()

            ' The picker defaults to today and is limited to the range from g_birthDate to today.
            ' The limits are set after the value, within the load handler's Try.
            dtpVaccinationDate.Value = Today.Date
            dtpVaccinationDate.MaxDate = Today.Date
            dtpVaccinationDate.MinDate = g_birthDate

            cmbboxKind.Select()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Vaccination.Frm1Vaccination_Load: " & ex.Message & " : " & ex.StackTrace)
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
        ' Drops the first four characters, so "Frm1Vaccination" becomes "Vaccination".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub fillVaccinesDropDownList()
        ' The animal type, in the form convertAnimalToPlural returns, selects which vaccines are
        ' listed.
        dsVaccines = vaccinesDB.GetVaccinesByAnimalType("dtVaccines", CStr(cAnimals.convertAnimalToPlural()))
        If dsVaccines Is Nothing Then Exit Sub
        ' Items are added in row order, so item i is row i of dtVaccines. Nothing else may be put
        ' in the list, or the index lookup would point at the wrong row.
        For i As Integer = 0 To dsVaccines.Tables("dtVaccines").Rows.Count - 1
            cmbboxKind.Items.Add(dsVaccines.Tables("dtVaccines").Rows(i)("kind"))
        Next
    End Sub

    ''' <summary>
    ''' The vet and clinic of the animal's last vaccination are the likely ones for this one.
    ''' </summary>
    Private Sub getLastVaccination()
        ' g_clinicName is the default clinic. A clinic on the last vaccination replaces it, and
        ' the vet stays blank unless that record names one.
        TxtboxClinic.Text = g_clinicName
        Dim ds As DataSet = healthDB.GetLastVaccination("dtLastVaccination")
        ' Only the first row is used, and an empty table leaves the defaults in place.
        If ds IsNot Nothing AndAlso ds.Tables("dtLastVaccination").Rows.Count > 0 Then
            With ds.Tables("dtLastVaccination").Rows(0)
                If Not IsDBNull(.Item("veterinarian")) Then TxtboxVet.Text = .Item("veterinarian")
                If Not IsDBNull(.Item("clinic")) Then TxtboxClinic.Text = .Item("clinic")
            End With
        End If
    End Sub

    Private Sub cmbboxKind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbboxKind.SelectedIndexChanged
        ' -1 means no list item is selected, e.g. after a kind is typed in, and the fields are
        ' then left as they were.
        If cmbboxKind.SelectedIndex < 0 Then Exit Sub
        With dsVaccines.Tables("dtVaccines").Rows(cmbboxKind.SelectedIndex)
            ' A missing maker or serial number clears its box, while a missing or non-date
            ' expiration leaves the picker's current value.
            TxtboxManufacturer.Text = If(IsDBNull(.Item("vaccineManufacturer")), String.Empty, .Item("vaccineManufacturer"))
            TxtboxSerialNumber.Text = If(IsDBNull(.Item("vaccineSerialNumber")), String.Empty, .Item("vaccineSerialNumber"))
            If Not IsDBNull(.Item("expirationDate")) AndAlso IsDate(.Item("expirationDate")) Then
                dtpExpirationDate.Value = CDate(.Item("expirationDate"))
            End If
        End With
    End Sub

    Private Function ValidData() As Boolean
        ' Only the kind is required; every other field may be blank.
        If cmbboxKind.Text.Trim.Length = 0 Then
            lblVaccinationKind.ForeColor = Color.Red
            lblMessage.Text = "You must enter the vaccination type"
            cmbboxKind.Focus()
            Return False
        End If
        ' Resets the label colour once a kind is present, undoing an earlier red.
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

        ' One record is built once and reused for every animal.
        Dim rec As New cAnimalHealth
        rec.type = "Vaccination"
        rec.status = "Complete"
        rec.sortOrder = 10
        rec.kind = cmbboxKind.Text.Trim
        ' Both kind and vaccine get the combo text.
        rec.vaccine = cmbboxKind.Text.Trim
        rec.actionDate = dtpVaccinationDate.Value.Date
        rec.vaccineManufacturer = TxtboxManufacturer.Text.Trim
        rec.vaccineSerialNumber = TxtboxSerialNumber.Text.Trim
        ' The expiration picker's value is saved even when no vaccine was picked, so it then holds
        ' whatever the picker showed.
        rec.vaccineExpirationDate = dtpExpirationDate.Value.Date
        rec.tagNumber = TxtboxTagNumber.Text.Trim
        rec.veterinarian = TxtboxVet.Text.Trim
        rec.clinic = TxtboxClinic.Text.Trim
        rec.administeredLocation = TxtboxLocation.Text.Trim
        rec.administeredDepth = TxtboxDepth.Text.Trim
        rec.notes = TxtboxNotes.Text.Trim

        ' One record per animal; the insert writes the current g_animalID.
        For eachID As Integer = 0 To g_animalIDs.Count - 1
            g_animalID = g_animalIDs(eachID)
            ' A failure stops the loop. Animals earlier in g_animalIDs keep their saved records,
            ' and the form stays open.
            If Not healthDB.InsertAnimalHealthRecord(rec) Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next

        ' The message wording depends on how many animals were recorded.
        If g_animalIDs.Count = 1 Then
            g_message = "Vaccination saved"
        Else
            g_message = "Vaccinations for multiple animals saved"
        End If
        navigation.backwardNav()
        Me.Close()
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
