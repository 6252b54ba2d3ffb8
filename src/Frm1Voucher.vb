''' <summary>
''' Adds or edits an open spay/neuter voucher for one PCO. Opened with a PCO (Frm1People, or an edit
''' from a voucher list) it works on g_peopleIDs(0); opened without one (Add on
''' Frm1SpayNeuterVoucher) the PCO is picked from the people grid. The checked values pass through
''' cVoucherScreenVariables before they are saved.
''' </summary>
Public Class Frm1Voucher
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' People list used to pick a PCO. TxtboxLastName filters it through gridFilter.
    ''' </summary>
    Private dsPeople As New DataSet
    ''' <summary>
    ''' The voucher being edited, loaded by GetInfo.
    ''' </summary>
    Private dsVoucher As New DataSet
    ''' <summary>
    ''' Snapshot of CurrentValues after load, used by CheckForFormChanges.
    ''' </summary>
    Private m_initialValues As String = String.Empty

    Private Sub Frm1Voucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Spay/Neuter Voucher"
            SetFormCommonCode()

            ' The received date can't be later than today. Both dates default to today, and edit
            ' mode overwrites them in GetInfo.
            dtpAppReceivedDate.MaxDate = Today.Date
            dtpAppReceivedDate.Value = Today.Date
            dtpSentDate.Value = Today.Date

            ' GetInfo runs before the PCO check. When no PCO was passed in, it adds the voucher's
            ' personID to g_peopleIDs, so an edit never shows the people grid.
            If g_mode = "edit" Then
                GetInfo()
            End If

            ' Without a PCO the people grid is shown to pick one.
            If g_peopleIDs.Count = 0 Then
                GetThePeopleList()
            Else
                ' With a known PCO the picker controls are hidden. ValidData checks
                ' DgvPeople.Visible to decide whether a grid selection is needed.
                lblPickPCO.Visible = False
                TxtboxLastName.Visible = False
                DgvPeople.Visible = False
                ' ShowCertsInPastYear reads g_peopleIDs(0), so it runs here only once an ID is
                ' present.
                ShowCertsInPastYear()
            End If

            ' Taken last, after the dates and any edit values are loaded, so those count as
            ' unchanged.
            SetInitialValues()
            BtnSave.Focus()
            AcceptButton = BtnSave
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Voucher.Frm1Voucher_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Dim newIcon As New Icon(myIcon)
        Me.Icon = newIcon
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        ' Rows(0) needs the voucher to exist. An empty result throws, and the load handler's Catch
        ' reports a loading error.
        dsVoucher = voucherDB.GetVoucherByVoucherId("dtVoucher", g_recordID)
        Dim row As DataRow = dsVoucher.Tables("dtVoucher").Rows(0)

        If g_peopleIDs.Count = 0 Then
            ' Fills g_peopleIDs only when it is empty, so a PCO already passed in is kept.
            g_peopleIDs.Add(CStr(row("personID")))
        End If
        If Not IsDBNull(row("appReceivedDate")) Then dtpAppReceivedDate.Value = CDate(row("appReceivedDate"))
        If Not IsDBNull(row("petsName")) Then TxtboxPetsName.Text = CStr(row("petsName"))
        ' Each radio is set from an exact text match. Any other stored value leaves both radios of
        ' a pair unchecked, and ValidData then asks for one.
        rbDog.Checked = (row("animal").ToString = "Dog")
        rbCat.Checked = (row("animal").ToString = "Cat")
        rbMale.Checked = (row("gender").ToString = "Male")
        rbFemale.Checked = (row("gender").ToString = "Female")
        ' Money is shown with two decimals, e.g. 25 becomes 25.00.
        If Not IsDBNull(row("feeReceived")) Then TxtboxFeeReceived.Text = Convert.ToDecimal(row("feeReceived")).ToString("0.00")
        If Not IsDBNull(row("approved")) Then chkboxApproved.Checked = CBool(row("approved"))
        If Not IsDBNull(row("voucherNumber")) Then TxtboxVoucherNumber.Text = CStr(row("voucherNumber"))
        If Not IsDBNull(row("amount")) Then TxtboxAmount.Text = Convert.ToDecimal(row("amount")).ToString("0.00")
        If Not IsDBNull(row("sentDate")) Then dtpSentDate.Value = CDate(row("sentDate"))
        If Not IsDBNull(row("notes")) Then TxtboxNotes.Text = CStr(row("notes"))
    End Sub

    ''' <summary>
    ''' An empty or Nothing result leaves the grid unbound, and ValidData will then ask for a PCO.
    ''' </summary>
    Private Sub GetThePeopleList()
        dsPeople = peopleDB.GetPeople("dtPeople")
        If dsPeople IsNot Nothing AndAlso dsPeople.Tables("dtPeople").Rows.Count > 0 Then
            DgvPeople.DataSource = dsPeople.Tables("dtPeople")
            DgvPeople.Columns("ID").Visible = False
            DgvPeople.Columns("lastName").HeaderText = "Last Name"
            DgvPeople.Columns("firstName").HeaderText = "First Name"
        End If
        DgvPeople.ClearSelection()
    End Sub

    ''' <summary>Shows how many vouchers were sent to the PCO in the past year.</summary>
    Private Sub ShowCertsInPastYear()
        ' Counts vouchers for the first ID in g_peopleIDs, from one year before today. That ID
        ' must be numeric text for CInt.
        Dim dsCerts As DataSet = voucherDB.GetVoucherBySentDatePersonId("dtCertsInPastYear", Today.AddYears(-1), CInt(g_peopleIDs(0)))
        If dsCerts IsNot Nothing Then
            ' Shows the row count, e.g. 3 rows give "3 voucher(s) sent to this PCO in the past
            ' year". A Nothing result leaves the label as it was.
            lblCertsInPastYear.Text = dsCerts.Tables("dtCertsInPastYear").Rows.Count & " voucher(s) sent to this PCO in the past year"
        End If
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        CommonHelper.gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    Private Sub DgvPeople_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvPeople.RowHeaderMouseClick
        ' Acts only when the clicked row ends up selected. The PCO then switches at once,
        ' refreshing the globals, the identification label and the voucher count.
        If DgvPeople.Rows(e.RowIndex).Selected Then
            g_peopleIDs.Clear()
            g_peopleIDs.Add(CStr(DgvPeople.Rows(e.RowIndex).Cells("ID").Value))
            peopleDB.SetPCOGlobals()
            lblObjectIdentification.Text = g_pcoIdentification
            ShowCertsInPastYear()
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' Checks the entries in screen order and, when all pass, copies them into
    ''' cVoucherScreenVariables.
    ''' </summary>
    Private Function ValidData() As Boolean
        ' When the grid is visible, its current selection replaces any PCO picked earlier by a
        ' row-header click.
        If DgvPeople.Visible Then
            If DgvPeople.SelectedRows.Count = 0 Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_PLEASE_SELECT_A_PCO
                Return False
            End If
            g_peopleIDs.Clear()
            g_peopleIDs.Add(CStr(DgvPeople.SelectedRows(0).Cells("ID").Value))
        End If
        If TxtboxPetsName.Text.Trim.Length = 0 Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_THE_PETS_NAME
            Return False
        End If
        If Not rbDog.Checked AndAlso Not rbCat.Checked Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_INDICATE_CAT_OR_DOG
            Return False
        End If
        If Not rbMale.Checked AndAlso Not rbFemale.Checked Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_INDICATE_MALE_OR_FEMALE
            Return False
        End If
        If TxtboxFeeReceived.Text.Trim.Length = 0 Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_THE_FEE_RECEIVED
            Return False
        End If
        ' Checked here so that the CDec in BtnSave_Click can convert the text.
        If Not IsNumeric(TxtboxFeeReceived.Text.Trim) Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_FEE_IS_NOT_NUMERIC
            Return False
        End If
        If TxtboxVoucherNumber.Text.Trim.Length = 0 Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_THE_VOUCHER_NUMBER
            Return False
        End If
        If TxtboxAmount.Text.Trim.Length = 0 Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_THE_VOUCHER_AMOUNT
            Return False
        End If
        If Not IsNumeric(TxtboxAmount.Text.Trim) Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_AMOUNT_IS_NOT_NUMERIC
            Return False
        End If
        ' Only the date parts are compared, so the sent date may equal the received date but not
        ' come before it.
        If dtpSentDate.Value.Date < dtpAppReceivedDate.Value.Date Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_SENT_DATE_CANNOT_BE_BEFORE_APPLICATION_RECEIVED_DATE
            Return False
        End If

        ' These values are reached through the type name, not per form. active stays True until a
        ' save succeeds and BtnSave_Click sets it back to False.
        cVoucherScreenVariables.active = True
        cVoucherScreenVariables.personID = CLng(g_peopleIDs(0))
        cVoucherScreenVariables.appReceivedDate = dtpAppReceivedDate.Value.Date
        cVoucherScreenVariables.petsName = TxtboxPetsName.Text.Trim
        cVoucherScreenVariables.animal = If(rbDog.Checked, "Dog", "Cat")
        cVoucherScreenVariables.gender = If(rbMale.Checked, "Male", "Female")
        ' Fee, amount and approved are kept as text and converted back in BtnSave_Click, e.g.
        ' "25.50" to 25.50 and "True" to True.
        cVoucherScreenVariables.feeReceived = TxtboxFeeReceived.Text.Trim
        cVoucherScreenVariables.approved = chkboxApproved.Checked.ToString
        cVoucherScreenVariables.voucherNumber = TxtboxVoucherNumber.Text.Trim
        cVoucherScreenVariables.amount = TxtboxAmount.Text.Trim
        ' The sent date is kept as yyyy-MM-dd text without its time, and BtnSave_Click parses it
        ' back with CDate.
        cVoucherScreenVariables.sentDate = dtpSentDate.Value.ToString("yyyy-MM-dd")
        cVoucherScreenVariables.notes = TxtboxNotes.Text.Trim
        Return True
    End Function

    ''' <summary>
    ''' Radio states and dates are part of the snapshot, so switching Dog to Cat counts as a change.
    ''' The people grid selection is not included.
    ''' </summary>
    Private Function CurrentValues() As String
        Return String.Join("|", dtpAppReceivedDate.Value.Date, TxtboxPetsName.Text.Trim, rbDog.Checked, rbCat.Checked,
                           rbMale.Checked, rbFemale.Checked, TxtboxFeeReceived.Text.Trim, chkboxApproved.Checked,
                           TxtboxVoucherNumber.Text.Trim, TxtboxAmount.Text.Trim, dtpSentDate.Value.Date, TxtboxNotes.Text.Trim)
    End Function

    Private Sub SetInitialValues()
        m_initialValues = CurrentValues()
    End Sub

    Private Function CheckForFormChanges() As Boolean
        Return CurrentValues() <> m_initialValues
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If

        ' Values come from cVoucherScreenVariables as ValidData left them, not straight from the
        ' controls.
        Dim voucher As New cVoucher
        voucher.personID = cVoucherScreenVariables.personID
        voucher.appReceivedDate = cVoucherScreenVariables.appReceivedDate
        voucher.petsName = cVoucherScreenVariables.petsName
        voucher.animal = cVoucherScreenVariables.animal
        voucher.gender = cVoucherScreenVariables.gender
        voucher.feeReceived = CDec(cVoucherScreenVariables.feeReceived)
        voucher.approved = CBool(cVoucherScreenVariables.approved)
        voucher.voucherNumber = cVoucherScreenVariables.voucherNumber
        voucher.amount = CDec(cVoucherScreenVariables.amount)
        voucher.sentDate = CDate(cVoucherScreenVariables.sentDate)
        voucher.notes = cVoucherScreenVariables.notes

        Dim saved As Boolean
        ' Edit modifies the record g_recordID names. A new voucher is inserted with status Open.
        If g_mode = "edit" Then
            saved = voucherDB.ModifyOpenVoucherRecord(voucher, g_recordID)
            g_message = "Voucher modified"
        Else
            voucher.status = "Open"
            saved = voucherDB.InsertVoucher(voucher)
            g_message = "Voucher saved"
        End If
        ' On failure g_message is cleared, cVoucherScreenVariables.active stays True, and the form
        ' stays open.
        If Not saved Then
            g_message = String.Empty
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Cleared only after a successful save.
        cVoucherScreenVariables.active = False
        navigation.backwardNav()
        Me.Close()
    End Sub

End Class
