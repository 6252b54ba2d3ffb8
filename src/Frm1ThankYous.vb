''' <summary>
''' Pending thank-yous of regular donations and of event donations in one list. Ticking "Sent" and
''' saving marks them thanked on the chosen date (donationsDB.GetUpdateDonationThankYous), so Home's
''' count falls.
''' </summary>
Public Class Frm1ThankYous
    ''' <summary>
    ''' Copy of g_requestingForm as it was when this form loaded.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Merges both pending lists into one local table. FillGrid builds it once and binds it to
    ''' dgvThankYous, so its column names become the grid's column headers.
    ''' </summary>
    Private dtThankYous As New DataTable

    Private Sub Frm1ThankYous_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Pending Thank Yous"
            SetFormCommonCode()
            ' Capping the picker at today keeps a thank-you from being dated later than today. The
            ' one chosen date is applied to every ticked row on save.
            dtpThankYouDate.MaxDate = Today.Date
            FillGrid()
            BtnClose.Select()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1ThankYous.Frm1ThankYous_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1ThankYous" becomes "ThankYous" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The Type column holds the donation type GetUpdateDonationThankYous expects.
    ''' </summary>
    Private Sub FillGrid()
        ' Columns are declared before any rows are added because AddRows writes by column name.
        ' BtnSave_Click later reads "Type" and "ID" by the same names.
        dtThankYous.Columns.Add("ID", GetType(Integer))
        dtThankYous.Columns.Add("Type", GetType(String))
        dtThankYous.Columns.Add("Date", GetType(DateTime))
        dtThankYous.Columns.Add("Last Name", GetType(String))
        dtThankYous.Columns.Add("First Name", GetType(String))
        dtThankYous.Columns.Add("Amount", GetType(Decimal))
        dtThankYous.Columns.Add("Street", GetType(String))
        dtThankYous.Columns.Add("City", GetType(String))
        dtThankYous.Columns.Add("State", GetType(String))
        dtThankYous.Columns.Add("Zip", GetType(String))
        dtThankYous.Columns.Add("Email", GetType(String))
        dtThankYous.Columns.Add("Notes", GetType(String))

        ' Regular donations are appended first, then event donations, so the grid lists them in
        ' that order. The ID alone doesn't say which list a row came from; the Type text added
        ' here does, and BtnSave_Click passes both.
        AddRows(donationsDB.GetRegularDonationPendingThankYous("dtRegularDonationPendingThankYous"), "dtRegularDonationPendingThankYous", "Regular Donation")
        AddRows(donationsDB.GetEventDonationPendingThankYous("dtEventDonationPendingThankYous"), "dtEventDonationPendingThankYous", "Event Donation")

        dgvThankYous.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvThankYous.DataSource = dtThankYous
        ' Every data column is locked before Sent is added, so the checkbox column added
        ' afterwards is the only one the user can edit.
        For Each column As DataGridViewColumn In dgvThankYous.Columns
            column.ReadOnly = True
        Next
        ' ID stays in the bound table for the update but is not shown.
        dgvThankYous.Columns("ID").Visible = False
        ' "c" formats Amount as currency in the current culture, e.g. 25 shows as $25.00 under
        ' en-US.
        dgvThankYous.Columns("Amount").DefaultCellStyle.Format = "c"
        ' Sent is an unbound grid column, not part of dtThankYous, so ticks live only in the grid
        ' cells and are read back through CheckedRows.
        Dim sentColumn As New DataGridViewCheckBoxColumn
        sentColumn.Name = "Sent"
        sentColumn.HeaderText = "Sent"
        sentColumn.Width = 50
        dgvThankYous.Columns.Add(sentColumn)
        dgvThankYous.ClearSelection()
    End Sub

    Private Sub AddRows(ds As DataSet, tableName As String, donationType As String)
        ' A Nothing dataset adds no rows, and the other list is still loaded.
        If ds Is Nothing Then Exit Sub
        ' The source table must carry every column read below. DBNull text columns become empty
        ' strings through ToString, while a DBNull date or amount leaves that cell DBNull.
        For Each row As DataRow In ds.Tables(tableName).Rows
            Dim newRow As DataRow = dtThankYous.NewRow
            newRow("ID") = row("ID")
            newRow("Type") = donationType
            If Not IsDBNull(row("donationDate")) Then newRow("Date") = CDate(row("donationDate"))
            newRow("Last Name") = row("lastName").ToString
            newRow("First Name") = row("firstName").ToString
            ' A non-numeric amount is skipped instead of converted, so the cell stays blank and
            ' CDec never throws.
            If Not IsDBNull(row("amount")) AndAlso IsNumeric(row("amount")) Then newRow("Amount") = CDec(row("amount"))
            newRow("Street") = row("street").ToString
            newRow("City") = row("city").ToString
            newRow("State") = row("state").ToString
            newRow("Zip") = row("zip").ToString
            newRow("Email") = row("email").ToString
            newRow("Notes") = row("notes").ToString
            dtThankYous.Rows.Add(newRow)
        Next
    End Sub

    ''' <summary>
    ''' A Sent cell the user never touched may hold Nothing or DBNull, so both are tested before
    ''' CBool. Only a True value counts as ticked.
    ''' </summary>
    Private Function CheckedRows() As List(Of DataGridViewRow)
        Dim rows As New List(Of DataGridViewRow)
        For Each row As DataGridViewRow In dgvThankYous.Rows
            Dim value As Object = row.Cells("Sent").Value
            If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value) Then
                rows.Add(row)
            End If
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Sets every row's Sent cell to match the box, so unticking it also clears ticks that were
    ''' made one by one.
    ''' </summary>
    Private Sub chkboxAllSent_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxAllSent.CheckedChanged
        For Each row As DataGridViewRow In dgvThankYous.Rows
            row.Cells("Sent").Value = chkboxAllSent.Checked
        Next
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        ' EndEdit commits a checkbox that is still being edited. Without it, the last tick can
        ' still be pending and CheckedRows would miss it.
        dgvThankYous.EndEdit()
        Dim rows As List(Of DataGridViewRow) = CheckedRows()
        If rows.Count = 0 Then
            lblMessage.Text = "You must check at least one thank you"
            Exit Sub
        End If
        ' Updates stop at the first failure. Rows already written stay thanked, and the form stays
        ' open with g_message unchanged.
        For Each row As DataGridViewRow In rows
            ' Each call passes the row's Type ("Regular Donation" or "Event Donation"), the picked
            ' date without its time, and the hidden ID.
            If Not donationsDB.GetUpdateDonationThankYous(CStr(row.Cells("Type").Value), dtpThankYouDate.Value.Date, CInt(row.Cells("ID").Value)) Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next
        ' The next form to load shows g_message in its lblMessage, as SetFormCommonCode does here.
        g_message = "Thank yous updated"
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Commits any open cell edit so that a tick just made counts in the check below.
        dgvThankYous.EndEdit()
        ' Only ticks count as unsaved changes. A changed date on its own closes the form without
        ' asking.
        If CheckedRows().Count > 0 Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' Yes runs the save path, which leaves the form open if nothing is ticked or
                    ' an update fails. Cancel has no Case, so the form stays open.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
            End Select
        Else
            g_message = String.Empty
            Me.Close()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
