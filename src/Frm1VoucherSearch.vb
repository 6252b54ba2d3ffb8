''' <summary>
''' Searches the spay/neuter vouchers by any of nine fields; a selected voucher opens for editing
''' (Frm1VoucherClose when it is closed, else Frm1Voucher). The typed filters are kept in
''' cVoucherSearchScreenVariables while the edit screen is open and restored on return.
''' </summary>
Public Class Frm1VoucherSearch
    ''' <summary>
    ''' All searchable vouchers are loaded once in Load. Typing only filters this table's
    ''' DefaultView and never queries again.
    ''' </summary>
    Private dsVouchers As New DataSet
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1VoucherSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Search Spay/Neuter Vouchers"
            SetFormCommonCode()

            dsVouchers = voucherDB.GetVouchersForSearch("dtVouchersForSearch")
            ' With no result or no rows the grid stays unbound. TextBoxes_TextChanged still guards
            ' against a missing table.
            If dsVouchers IsNot Nothing AndAlso dsVouchers.Tables("dtVouchersForSearch").Rows.Count > 0 Then
                FillGrid()
            End If

            If cVoucherSearchScreenVariables.active Then
                ' Restoring each saved non-empty text raises TextBoxes_TextChanged, which rebuilds
                ' the filter that was in force before the edit.
                cVoucherSearchScreenVariables.active = False
                TxtboxVoucherNo.Text = cVoucherSearchScreenVariables.voucherNoText
                TxtboxPetsName.Text = cVoucherSearchScreenVariables.petsNameText
                TxtboxAnimal.Text = cVoucherSearchScreenVariables.animalText
                TxtboxGender.Text = cVoucherSearchScreenVariables.genderText
                TxtboxLastName.Text = cVoucherSearchScreenVariables.lastNameText
                TxtboxFirstName.Text = cVoucherSearchScreenVariables.firstNameText
                TxtboxClinic.Text = cVoucherSearchScreenVariables.clinicText
                TxtboxCheckNo.Text = cVoucherSearchScreenVariables.checkNoText
                TxtboxNotes.Text = cVoucherSearchScreenVariables.notesText
            End If

            TxtboxLastName.Select()
            ' Close is the Accept button, so Enter closes the form.
            AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1VoucherSearch.Frm1VoucherSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        Me.lblMessage.Text = g_message

        Dim icnMain As New Icon(myIcon)
        Me.Icon = icnMain
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub FillGrid()
        dgvVouchers.ColumnHeadersDefaultCellStyle.Font = New Font(DataGridView.DefaultFont, FontStyle.Bold)
        ' The search result must contain every column named below.
        dgvVouchers.DataSource = dsVouchers.Tables("dtVouchersForSearch")
        ' The ID and personID columns stay in the grid, hidden, for BtnEdit_Click to read.
        dgvVouchers.Columns("ID").Visible = False
        dgvVouchers.Columns("personID").Visible = False
        dgvVouchers.Columns("voucherNumber").HeaderText = "Voucher No."
        dgvVouchers.Columns("petsName").HeaderText = "Pet's Name"
        dgvVouchers.Columns("animal").HeaderText = "Animal"
        dgvVouchers.Columns("gender").HeaderText = "Gender"
        dgvVouchers.Columns("lastName").HeaderText = "Last Name"
        dgvVouchers.Columns("firstName").HeaderText = "First Name"
        dgvVouchers.Columns("clinic").HeaderText = "Clinic"
        dgvVouchers.Columns("checkNumber").HeaderText = "Check No."
        With dgvVouchers.Columns("notes")
            .HeaderText = "Notes"
            .Width = 250
        End With
        dgvVouchers.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, Me.BtnClose)
    End Sub

    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles _
        TxtboxVoucherNo.TextChanged, TxtboxPetsName.TextChanged, TxtboxAnimal.TextChanged,
        TxtboxGender.TextChanged, TxtboxLastName.TextChanged, TxtboxFirstName.TextChanged,
        TxtboxClinic.TextChanged, TxtboxCheckNo.TextChanged, TxtboxNotes.TextChanged

        ' This handler can run before a successful load or after a failed one. In those cases
        ' there is no table to filter.
        If dsVouchers Is Nothing OrElse dsVouchers.Tables("dtVouchersForSearch") Is Nothing Then
            Exit Sub
        End If
        ' Each field matches from its start, notes anywhere; NULL columns count as empty text.
        Dim filter As String = String.Format(
            "ISNULL(voucherNumber,'') LIKE '{0}*' AND ISNULL(petsName,'') LIKE '{1}*' AND " &
            "ISNULL(animal,'') LIKE '{2}*' AND ISNULL(gender,'') LIKE '{3}*' AND " &
            "ISNULL(lastName,'') LIKE '{4}*' AND ISNULL(firstName,'') LIKE '{5}*' AND " &
            "ISNULL(clinic,'') LIKE '{6}*' AND ISNULL(checkNumber,'') LIKE '{7}*' AND ISNULL(notes,'') LIKE '*{8}*'",
            Clean(TxtboxVoucherNo), Clean(TxtboxPetsName), Clean(TxtboxAnimal), Clean(TxtboxGender),
            Clean(TxtboxLastName), Clean(TxtboxFirstName), Clean(TxtboxClinic), Clean(TxtboxCheckNo), Clean(TxtboxNotes))
        ' The grid is bound to this table and shows its DefaultView, so setting RowFilter narrows
        ' the rows shown at once.
        dsVouchers.Tables("dtVouchersForSearch").DefaultView.RowFilter = filter
    End Sub

    ''' <summary>The box's text made safe inside a RowFilter LIKE pattern.</summary>
    Private Function Clean(box As TextBox) As String
        Return EscapeLikeValue(box.Text)
    End Function

    Private Sub setVoucherSearchScreenVariables()
        ' The texts are saved untrimmed and active is set, so Load restores exactly what was typed
        ' when this screen returns.
        cVoucherSearchScreenVariables.active = True
        cVoucherSearchScreenVariables.voucherNoText = TxtboxVoucherNo.Text
        cVoucherSearchScreenVariables.petsNameText = TxtboxPetsName.Text
        cVoucherSearchScreenVariables.animalText = TxtboxAnimal.Text
        cVoucherSearchScreenVariables.genderText = TxtboxGender.Text
        cVoucherSearchScreenVariables.lastNameText = TxtboxLastName.Text
        cVoucherSearchScreenVariables.firstNameText = TxtboxFirstName.Text
        cVoucherSearchScreenVariables.clinicText = TxtboxClinic.Text
        cVoucherSearchScreenVariables.checkNoText = TxtboxCheckNo.Text
        cVoucherSearchScreenVariables.notesText = TxtboxNotes.Text
    End Sub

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
                ' The voucher's ID comes from the hidden ID column of the one selected row.
                g_recordID = CLng(dgvVouchers.SelectedRows(0).Cells("ID").Value)
                g_peopleIDs.Clear()
                g_peopleNames.Clear()
                g_peopleIDs.Add(CStr(dgvVouchers.SelectedRows(0).Cells("personID").Value))
                SetPCOGlobals()
                setVoucherSearchScreenVariables()

                ' A closed voucher is edited on the close screen, an open one on the voucher screen.
                Dim dsVoucher As DataSet = voucherDB.GetVoucherByVoucherId("dtVoucher", g_recordID)
                ' g_mode "edit" and g_requestingForm tell the target screen to edit this voucher
                ' and to return here.
                g_mode = "edit"
                g_requestingForm = Me.Name
                If dsVoucher.Tables("dtVoucher").Rows(0)("status").ToString = "Closed" Then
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
        ' Clearing the flag makes the next open of the search start with empty boxes.
        cVoucherSearchScreenVariables.active = False
        Me.Close()
    End Sub

End Class
