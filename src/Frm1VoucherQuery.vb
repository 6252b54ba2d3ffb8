''' <summary>
''' Lists the approved vouchers sent between two dates, by animal (dog, cat or both), gender (male,
''' female or both) and category (issued, or closed as used or unused). The choices are kept in
''' cVoucherQueryScreenVariables so the query is run again on return from an edit.
''' </summary>
Public Class Frm1VoucherQuery
    Private m_requestingForm As String = String.Empty
    Private dsQueryRecs As New DataSet

    ''' <summary>
    ''' When cVoucherQueryScreenVariables is active, this form is returning from an edit opened by
    ''' BtnEdit_Click. The saved choices are restored and the query runs again; otherwise the
    ''' defaults apply.
    ''' </summary>
    Private Sub Frm1VoucherQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Query Spay/Neuter Vouchers"
            SetFormCommonCode()

            dateTimePickerDateConversion(dtpBeginDate)
            dateTimePickerDateConversion(dtpEndDate)
            lblResults.Text = String.Empty

            If cVoucherQueryScreenVariables.active Then
                ' The flag is cleared before anything else, so a later fresh open starts from the
                ' defaults.
                cVoucherQueryScreenVariables.active = False
                rbDog.Checked = (cVoucherQueryScreenVariables.animal = "Dog")
                rbCat.Checked = (cVoucherQueryScreenVariables.animal = "Cat")
                rbAnimalBoth.Checked = (cVoucherQueryScreenVariables.animal = "Both")
                rbMale.Checked = (cVoucherQueryScreenVariables.gender = "Male")
                rbFemale.Checked = (cVoucherQueryScreenVariables.gender = "Female")
                rbGenderBoth.Checked = (cVoucherQueryScreenVariables.gender = "Both")
                ' These strings are the ones setScreenVariables writes. A saved value matching
                ' none of them leaves all three category buttons unchecked.
                rbUsed.Checked = (cVoucherQueryScreenVariables.voucherCategory = "True")
                rbUnused.Checked = (cVoucherQueryScreenVariables.voucherCategory = "False")
                rbIssued.Checked = (cVoucherQueryScreenVariables.voucherCategory = "Issued")
                dtpBeginDate.Value = cVoucherQueryScreenVariables.beginDate
                dtpEndDate.Value = cVoucherQueryScreenVariables.endDate
                RunQuery()
            Else
                rbAnimalBoth.Checked = True
                rbGenderBoth.Checked = True
                rbIssued.Checked = True
                ' The default range runs from one year before today to today.
                dtpBeginDate.Value = Today.AddYears(-1)
                dtpEndDate.Value = Today.Date
            End If

            ' Close has both the focus and the Accept role, so Enter closes the form rather than
            ' running the query.
            BtnClose.Select()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1VoucherQuery.Frm1VoucherQuery_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim myAppIcon As Icon = New Icon(myIcon)
        Me.Icon = myAppIcon
        Me.Text = myAppName + " - " + myAppVersion + " - " + Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    ''' <summary>
    ''' Each nested If falls through to its last value. With neither Dog nor Cat checked, animal
    ''' becomes "Both". The dates are stored without their time parts.
    ''' </summary>
    Private Sub setScreenVariables()
        cVoucherQueryScreenVariables.animal = If(rbDog.Checked, "Dog", If(rbCat.Checked, "Cat", "Both"))
        cVoucherQueryScreenVariables.gender = If(rbMale.Checked, "Male", If(rbFemale.Checked, "Female", "Both"))
        ' GetQueryRecords takes "Issued", or the used flag of a closed voucher as the text "True"/"False".
        cVoucherQueryScreenVariables.voucherCategory = If(rbUsed.Checked, "True", If(rbUnused.Checked, "False", "Issued"))
        cVoucherQueryScreenVariables.beginDate = dtpBeginDate.Value.Date
        cVoucherQueryScreenVariables.endDate = dtpEndDate.Value.Date
    End Sub

    Private Sub BtnQuery_Click(sender As Object, e As EventArgs) Handles BtnQuery.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The choices must be saved first, because RunQuery reads only the shared variables and
        ' never the controls.
        setScreenVariables()
        RunQuery()
    End Sub

    Private Sub RunQuery()
        dsQueryRecs = voucherDB.GetQueryRecords("dtVouchers", cVoucherQueryScreenVariables.animal, cVoucherQueryScreenVariables.gender,
                                                cVoucherQueryScreenVariables.voucherCategory, cVoucherQueryScreenVariables.beginDate,
                                                cVoucherQueryScreenVariables.endDate)
        ' A Nothing result is treated as a read failure. The grid is emptied and FillGrid is
        ' skipped, since FillGrid needs the dtVouchers table.
        If dsQueryRecs Is Nothing Then
            dgvVouchers.DataSource = Nothing
            lblResults.Text = "The vouchers could not be read"
            Exit Sub
        End If
        FillGrid()
        Dim recCount As Integer = dsQueryRecs.Tables("dtVouchers").Rows.Count
        ' For example, three rows give "Vouchers found: 3", and zero rows give the no-vouchers
        ' text.
        lblResults.Text = If(recCount = 0, "There are no vouchers for this query", "Vouchers found: " & recCount)
    End Sub

    Private Sub FillGrid()
        dgvVouchers.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        ' The query result must contain every column named below, because each one is set by name.
        dgvVouchers.DataSource = dsQueryRecs.Tables("dtVouchers")
        ' The ID and personID columns are hidden but still present. BtnEdit_Click reads both from
        ' the selected row.
        dgvVouchers.Columns("ID").Visible = False
        dgvVouchers.Columns("personID").Visible = False
        dgvVouchers.Columns("appReceivedDate").HeaderText = "App Received Date"
        With dgvVouchers.Columns("amount")
            .HeaderText = "Amount"
            ' The "c" format shows the amount as currency in the current culture.
            .DefaultCellStyle.Format = "c"
        End With
        dgvVouchers.Columns("petsName").HeaderText = "Pet's Name"
        dgvVouchers.Columns("phone").HeaderText = "Phone"
        dgvVouchers.Columns("lastName").HeaderText = "Last Name"
        dgvVouchers.Columns("firstName").HeaderText = "First Name"
        dgvVouchers.Columns("street").HeaderText = "Street"
        dgvVouchers.Columns("city").HeaderText = "City"
        dgvVouchers.Columns("state").HeaderText = "State"
        dgvVouchers.Columns("zip").HeaderText = "Zip"
        dgvVouchers.Columns("status").HeaderText = "Status"
        dgvVouchers.Columns("sentDate").HeaderText = "Sent Date"
        ' No row starts selected, so Edit asks for a selection until the user picks one.
        dgvVouchers.ClearSelection()
    End Sub

    ''' <summary>
    ''' A double-click goes through the same single-selection checks as the Edit button.
    ''' </summary>
    Private Sub dgvVouchers_DoubleClick(sender As Object, e As EventArgs) Handles dgvVouchers.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Select Case dgvVouchers.SelectedRows.Count
            Case 0
                lblMessage.Text = Constants.VoucherValidationMessage.CVM_ERROR_PLEASE_SELECT_A_VOUCHER
            Case 1
                Dim row As DataGridViewRow = dgvVouchers.SelectedRows(0)
                ' g_recordID and the people globals tell the target screen which voucher and
                ' person to load. SetPCOGlobals runs once g_peopleIDs holds the voucher's one
                ' person.
                g_recordID = CLng(row.Cells("ID").Value)
                g_peopleIDs.Clear()
                g_peopleNames.Clear()
                g_peopleIDs.Add(CStr(row.Cells("personID").Value))
                SetPCOGlobals()
                ' Saving the choices and setting active makes Load rerun this query when the edit
                ' screen returns here.
                setScreenVariables()
                cVoucherQueryScreenVariables.active = True

                ' A closed voucher is edited on the close screen, an open one on the voucher screen.
                g_mode = "edit"
                g_requestingForm = Me.Name
                ' The status comes from the grid row as loaded. Frm1VoucherSearch instead reads it
                ' fresh by ID.
                If row.Cells("status").Value.ToString = "Closed" Then
                    g_navChoice = "Frm1VoucherClose"
                Else
                    g_navChoice = "Frm1Voucher"
                End If
                navigation.forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "Please select only one voucher"
        End Select
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag makes the next open of this form start from the defaults, not the last
        ' query.
        cVoucherQueryScreenVariables.active = False
        Me.Close()
    End Sub

End Class
