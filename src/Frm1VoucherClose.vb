''' <summary>
''' Closes the open voucher g_recordID as used (clinic, amount paid, check number, date paid) or
''' unused (notes), or, with g_mode "edit", edits the closed voucher g_recordID. Returns to the
''' requesting form with g_message.
''' </summary>
Public Class Frm1VoucherClose
    Private m_requestingForm As String = String.Empty
    Private dsVoucher As New DataSet
    ''' <summary>
    ''' Holds the Jan 1, 1900 default only until GetInfo reads the voucher's sentDate. ValidData
    ''' then refuses a paid date earlier than this value.
    ''' </summary>
    Private m_sentDate As Date = CDate("1900-01-01")
    ''' <summary>
    ''' Snapshot of CurrentValues, taken once the loaded voucher is on screen. CheckForFormChanges
    ''' compares against it to decide whether closing should offer to save.
    ''' </summary>
    Private m_initialValues As String = String.Empty

    ''' <summary>
    ''' Order matters here. GetInfo must fill the controls before SetInitialValues snapshots them.
    ''' Otherwise the loaded values would count as unsaved changes and Close would always ask to
    ''' save. Any exception from these steps, including a missing voucher row in GetInfo, is logged
    ''' and reported here, and the form stays open.
    ''' </summary>
    Private Sub Frm1VoucherClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = If(g_mode = "edit", "Closed Spay/Neuter Voucher", "Close Spay/Neuter Voucher")
            SetFormCommonCode()
            GetInfo()
            SetInitialValues()
            BtnSave.Focus()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1VoucherClose.Frm1VoucherClose_Load: " & ex.Message & " : " & ex.StackTrace)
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

        Dim TA As New Icon(myIcon)
        Me.Icon = TA
        ' Remove(0, 4) drops the first four characters of the form name, so "Frm1VoucherClose"
        ' appears in the caption as "VoucherClose".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, Me.lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        dsVoucher = voucherDB.GetVoucherByVoucherId("dtVoucher", g_recordID)
        ' Rows(0) expects the lookup to return the voucher g_recordID. An empty table throws here,
        ' and the Load handler catches it.
        Dim row As DataRow = dsVoucher.Tables("dtVoucher").Rows(0)

        m_sentDate = CDate(row("sentDate"))
        lblVoucher.Text = "Voucher " & row("voucherNumber").ToString & ": " & row("petsName").ToString &
                          " (" & row("animal").ToString & ", " & row("gender").ToString & "), sent " & m_sentDate.ToShortDateString
        ' Today is the starting paid date. In edit mode a stored datePaid replaces it below.
        dtpDatePaid.Value = Today.Date

        If g_mode = "edit" Then
            ' The stored used flag picks the radio button. The clinic and payment boxes then
            ' follow rbUsed through rbUsed_CheckedChanged.
            If CBool(row("used")) Then
                rbUsed.Checked = True
                If Not IsDBNull(row("clinic")) Then TxtboxClinic.Text = CStr(row("clinic"))
                ' Formatting with "0.00" shows a stored 45 as "45.00". The snapshot is taken after
                ' this, so the formatting never counts as a change.
                If Not IsDBNull(row("amountPaid")) Then TxtboxAmountPaid.Text = Convert.ToDecimal(row("amountPaid")).ToString("0.00")
                If Not IsDBNull(row("checkNumber")) Then TxtboxCheckNumber.Text = CStr(row("checkNumber"))
                If Not IsDBNull(row("datePaid")) Then dtpDatePaid.Value = CDate(row("datePaid"))
            Else
                rbUnused.Checked = True
            End If
            ' Notes are reloaded for used and unused vouchers alike, but only in edit mode.
            If Not IsDBNull(row("notes")) Then TxtboxNotes.Text = CStr(row("notes"))
        Else
            ' A voucher being closed for the first time starts out as used.
            rbUsed.Checked = True
        End If
    End Sub

    Private Sub rbUsed_CheckedChanged(sender As Object, e As EventArgs) Handles rbUsed.CheckedChanged
        ' Clinic and payment belong to a used voucher only.
        TxtboxClinic.Enabled = rbUsed.Checked
        TxtboxAmountPaid.Enabled = rbUsed.Checked
        TxtboxCheckNumber.Enabled = rbUsed.Checked
        dtpDatePaid.Enabled = rbUsed.Checked
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, leaving its message in lblMessage. A used
    ''' voucher needs a clinic, a numeric amount, and a paid date from the sent date through today;
    ''' the check number may stay blank. An unused voucher needs only notes.
    ''' </summary>
    Private Function ValidData() As Boolean
        If rbUsed.Checked Then
            If TxtboxClinic.Text.Trim.Length = 0 Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_A_CLINIC
                Return False
            End If
            If TxtboxAmountPaid.Text.Trim.Length = 0 Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_AN_AMOUNT
                Return False
            End If
            ' This runs before the CDec in BtnSave_Click, so text such as "abc" is refused here
            ' with a message instead of failing later.
            If Not IsNumeric(TxtboxAmountPaid.Text.Trim) Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_AMOUNT_IS_NOT_NUMERIC
                Return False
            End If
            ' Only the date parts are compared. A voucher sent and paid on the same day passes,
            ' and one paid the day before it was sent is refused.
            If dtpDatePaid.Value.Date < m_sentDate Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_DATE_PAID_CANNOT_BE_BEFORE_SENT_DATE
                Return False
            End If
            If dtpDatePaid.Value.Date > Today.Date Then
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_DATE_PAID_CANNOT_BE_IN_THE_FUTURE
                Return False
            End If
        ElseIf TxtboxNotes.Text.Trim.Length = 0 Then
            lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_YOU_MUST_ENTER_NOTES
            Return False
        End If
        Return True
    End Function

    Private Function CurrentValues() As String
        ' The fields are joined with "|", for example "True|Vet Clinic|45.00|1234|<date>|".
        ' Because each text is trimmed, adding or removing surrounding spaces does not count as a
        ' change.
        Return String.Join("|", rbUsed.Checked, TxtboxClinic.Text.Trim, TxtboxAmountPaid.Text.Trim,
                           TxtboxCheckNumber.Text.Trim, dtpDatePaid.Value.Date, TxtboxNotes.Text.Trim)
    End Function

    Private Sub SetInitialValues()
        m_initialValues = CurrentValues()
    End Sub

    Private Function CheckForFormChanges() As Boolean
        Return CurrentValues() <> m_initialValues
    End Function

    ''' <summary>
    ''' Yes runs the full save; if validation or saving fails, the form stays open. No clears
    ''' g_message and closes without backwardNav. Cancel does nothing and keeps the form open.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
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

        ' Notes are always taken. The clinic and payment fields, and the "Closed" status, are set
        ' only for a used voucher; an unused one leaves them as cVoucher starts them.
        Dim voucher As New cVoucher
        voucher.notes = TxtboxNotes.Text.Trim
        If rbUsed.Checked Then
            voucher.used = True
            voucher.status = "Closed"
            voucher.clinic = TxtboxClinic.Text.Trim
            voucher.amountPaid = CDec(TxtboxAmountPaid.Text.Trim)
            voucher.checkNumber = TxtboxCheckNumber.Text.Trim
            voucher.datePaid = dtpDatePaid.Value.Date
        End If

        Dim reply As Boolean
        ' In edit mode the save always goes to ModifyClosedVoucherRecord, whether the voucher is
        ' used or unused. Otherwise the radio button chooses between the two close calls.
        If g_mode = "edit" Then
            reply = voucherDB.ModifyClosedVoucherRecord(voucher)
            g_message = "Voucher modified"
        ElseIf rbUsed.Checked Then
            reply = voucherDB.CloseUsedVoucherRecord(voucher)
            g_message = "Voucher closed"
        Else
            reply = voucherDB.CloseUnusedVoucherRecord(voucher)
            g_message = "Voucher closed"
        End If

        ' A failed save clears the message and keeps the form open so the user can try again. On
        ' success, backwardNav runs before Close and returns to the requesting form carrying
        ' g_message.
        If reply = False Then
            g_message = String.Empty
            MessageBox.Show("Error occurred during record modification", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        backwardNav()
        Me.Close()
    End Sub

End Class
