' Lists the donation records for the first ID in g_peopleIDs in a grid, shows their count and
' currency total, and lets the user add, edit or delete one. On load the form copies shared
' globals into its controls, fetches a DataSet, binds and labels the grid, then sums the bound
' rows. Add and edit set g_mode, g_requestingForm and, for edit, g_recordID before
' navigation.forwardNav opens Frm1Donation. Delete asks for confirmation, calls DeleteDonation,
' leaves g_message for the previous form and navigates back.
Option Explicit On


Public Class Frm1PCODonations
    Private m_requestingForm As String = String.Empty

    Private dsPCODonations As New DataSet
    Private m_totalOfDonations As Double
    Private m_noOfDonations As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm1PCODonations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "PCO Donations"
            SetFormCommonCode()

            ' The grid must be filled before the totals run, because GetDonationTotals reads grid
            ' rows. With no records the grid stays unbound, so the count and total both show zero.
            getPCODonations()
            GetDonationTotals()

            BtnClose.Select()
            BtnClose.Focus()
            ' Setting AcceptButton makes Enter close the form.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1PCODonations.Frm1PCODonations_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        m_requestingForm = g_requestingForm
        picboxPhoto.Image = g_pcoPhoto
        lblMessage.Text = g_message

        Dim Icon As New Icon(myIcon)
        Me.Icon = Icon

        ' Drops the first four characters of the form name, so "Frm1PCODonations" gives
        ' "PCODonations" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub GetDonationTotals()
        For I As Integer = 0 To dgvPCODonations.Rows.Count - 1
            m_noOfDonations = m_noOfDonations + 1
            ' Reads the cell at column index 2, so this depends on the table's column order
            ' placing the amount third.
            m_totalOfDonations = m_totalOfDonations + dgvPCODonations.Item(2, I).Value
        Next

        ' Zero decimal places, so 1234.6 is rounded and shown with the current culture's currency
        ' symbol and grouping.
        lblDonationTotal.Text = FormatCurrency(m_totalOfDonations, 0)

        ' With no rows the count shows 0, and 1234 shows as "1,234".
        lblDonationCount.Text = Format(m_noOfDonations, "#,0")
    End Sub

    Private Sub getPCODonations()
        ' The table name passed here must match the name looked up when counting rows and binding
        ' the grid.
        dsPCODonations = GetDonationRecordByPersonID("dtDonationRecords", g_peopleIDs(0))

        If dsPCODonations IsNot Nothing Then
            If dsPCODonations.Tables("dtDonationRecords").Rows.Count > 0 Then
                FillGrid()
            End If
        End If

    End Sub

    Private Sub FillGrid()

        dgvPCODonations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvPCODonations
            .DataSource = dsPCODonations.Tables("dtDonationRecords")
        End With

        ' The ID column is hidden but stays at index 0, which is where the delete and edit
        ' handlers read the record ID.
        With dgvPCODonations.Columns("ID")
            .Visible = False
        End With

        With dgvPCODonations.Columns("donationDate")
            .Width = 140
            .HeaderText = "Donation Date"
        End With

        With dgvPCODonations.Columns("amount")
            .Width = 100
            .HeaderText = "Amount"
        End With

        With dgvPCODonations.Columns("notes")
            .HeaderText = "Notes"
        End With

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Clears both the label and the shared message so an earlier status does not reappear on
        ' another form.
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Any failure to open the help page is caught and reported in a message box rather
            ' than raised.
            System.Diagnostics.Process.Start("https://www.docs.example/User-Guide-V2/adding_and_managing_donations.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click


        lblMessage.Text = String.Empty
        g_message = String.Empty

        g_mode = "addNew"
        g_requestingForm = Me.Name

        g_navChoice = "Frm1Donation"

        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub dgvPCODonations_DoubleClick(sender As Object, e As EventArgs) Handles dgvPCODonations.DoubleClick
        ' A double-click reuses the edit handler, so it follows the same one-row selection rules.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvPCODonations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a donation"
            Exit Sub
        ElseIf dgvPCODonations.SelectedRows.Count = 1 Then
            ' With exactly one row selected, the scan stops at that row, either by exiting after a
            ' successful delete or by finding no further match.
            For RowSelection As Integer = 0 To dgvPCODonations.Rows.Count - 1
                If dgvPCODonations.Rows(RowSelection).Selected = True Then
                    g_recordID = CLng(dgvPCODonations.Item(0, RowSelection).Value)
                    Dim result As DialogResult = MessageBox.Show("Confirm Deletion of donation", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If result = DialogResult.OK Then
                        ' CInt narrows the Long ID, and it raises OverflowException for an ID
                        ' outside the Integer range.
                        Dim successfulOp As Boolean = DeleteDonation(CInt(g_recordID))
                        If Not successfulOp Then
                            lblMessage.Text = "Donation could not be deleted"
                            Exit Sub
                        End If
                        ' The message is set before navigating back so the returning form can
                        ' display it, and then this form is closed.
                        g_message = "Donation Deleted"
                        navigation.backwardNav()
                        Me.Close()
                        Exit Sub
                    End If
                End If
            Next
        ElseIf dgvPCODonations.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one donation"
            Exit Sub
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "edit"
        g_requestingForm = Me.Name

        Dim selectedRow As Integer = 0

        If dgvPCODonations.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a donation"
            Exit Sub
        ElseIf dgvPCODonations.SelectedRows.Count = 1 Then

            ' Stops at the first selected row and takes its column 0 value as the record to edit.
            For selectedRow = 0 To dgvPCODonations.RowCount - 1
                If dgvPCODonations.Rows(selectedRow).Selected = True Then
                    g_recordID = CLng(dgvPCODonations.Item(0, selectedRow).Value)
                    Exit For
                End If
            Next

            ' Frm1Donation is opened after g_mode, g_requestingForm and g_recordID are set,
            ' because those globals are how it learns the edit target.
            g_navChoice = "Frm1Donation"
            navigation.forwardNav(g_navChoice)

        ElseIf dgvPCODonations.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may select only one donation"
            Exit Sub
        End If
    End Sub
    Private Sub lblObjectIdentification_Click(sender As Object, e As EventArgs) Handles lblObjectIdentification.Click

    End Sub
End Class
