''' <summary>
''' Home's Donations: every regular donation of the rescue with its donor, the count and the total.
''' Add, Edit and Delete work through Frm1Donation and return here.
''' </summary>
Public Class Frm1Donations
    ''' <summary>
    ''' Copy of g_requestingForm, taken at load.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The raw rows from donationsDB. dtDonations below is the table built from them and bound to
    ''' the grid.
    ''' </summary>
    Private dsDonations As New DataSet
    Private dtDonations As New DataTable
    ''' <summary>
    ''' Both totals start at zero and only ever grow, so GetDonationTotals is called once per form
    ''' instance.
    ''' </summary>
    Private m_totalOfDonations As Double
    Private m_noOfDonations As Integer

    Private Sub Frm1Donations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Donations"
            SetFormCommonCode()

            ' GetDonations fills dtDonations first, because GetDonationTotals counts the rows of
            ' that table.
            GetDonations()
            GetDonationTotals()

            BtnClose.Select()
            ' Enter closes the form, because nothing here needs a default action.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Donations.Frm1Donations_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1Donations" becomes "Donations" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    ''' <summary>
    ''' Builds the grid table from the rescue's donations, adding each donor's name.
    ''' </summary>
    Private Sub GetDonations()
        ' The columns are typed so the grid sorts dates and amounts by value. They are added on
        ' every call, so a second call on the same instance would throw on the repeated names.
        dtDonations.Columns.Add("ID", GetType(Integer))
        dtDonations.Columns.Add("personID", GetType(String))
        dtDonations.Columns.Add("Date", GetType(DateTime))
        dtDonations.Columns.Add("Last Name", GetType(String))
        dtDonations.Columns.Add("First Name", GetType(String))
        dtDonations.Columns.Add("Amount", GetType(Decimal))
        dtDonations.Columns.Add("Electronic", GetType(Boolean))
        dtDonations.Columns.Add("In Kind", GetType(Boolean))
        dtDonations.Columns.Add("Thank You", GetType(Boolean))
        dtDonations.Columns.Add("Notes", GetType(String))

        dsDonations = donationsDB.GetDonationsByRescueId("dtDonationRecs")
        ' With no data set the grid is left unbound, and the totals show zero.
        If dsDonations Is Nothing Then Exit Sub

        For Each donation As DataRow In dsDonations.Tables("dtDonationRecs").Rows
            Dim newRow As DataRow = dtDonations.NewRow
            newRow("ID") = donation("ID")
            ' personID is kept as text. A DBNull becomes an empty string.
            newRow("personID") = donation("personID").ToString
            ' A DBNull date or amount leaves the cell null. GetDonationTotals skips a null amount.
            If Not IsDBNull(donation("donationDate")) Then newRow("Date") = CDate(donation("donationDate"))
            If Not IsDBNull(donation("amount")) Then newRow("Amount") = CDec(donation("amount"))
            ' A null flag counts as False.
            newRow("Electronic") = Not IsDBNull(donation("electronic")) AndAlso CBool(donation("electronic"))
            newRow("In Kind") = Not IsDBNull(donation("inKind")) AndAlso CBool(donation("inKind"))
            newRow("Thank You") = Not IsDBNull(donation("thankYou")) AndAlso CBool(donation("thankYou"))
            newRow("Notes") = donation("notes").ToString
            If Not IsDBNull(donation("personID")) Then
                ' The person is looked up once for each donation, so a donor with many donations
                ' is read many times.
                Dim dsPerson As DataSet = peopleDB.GetPersonalInfo("dtPerson", CInt(donation("personID")))
                ' If no person is found the names stay blank, but the donation row is still added.
                If dsPerson IsNot Nothing AndAlso dsPerson.Tables("dtPerson").Rows.Count > 0 Then
                    newRow("Last Name") = dsPerson.Tables("dtPerson").Rows(0)("lastName").ToString
                    newRow("First Name") = dsPerson.Tables("dtPerson").Rows(0)("firstName").ToString
                End If
            End If
            dtDonations.Rows.Add(newRow)
        Next

        dgvDonations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvDonations.DataSource = dtDonations
        ' ID and personID stay at positions 0 and 1 for Edit, Delete and History.
        dgvDonations.Columns("ID").Visible = False
        dgvDonations.Columns("personID").Visible = False
        dgvDonations.Columns("Amount").DefaultCellStyle.Format = "c"
        dgvDonations.Columns("Notes").Width = 300
        ' Newest first. SelectedDonation returns grid indices, so the sorted order and the cells
        ' read by SetDonor stay in step.
        dgvDonations.Sort(dgvDonations.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        dgvDonations.ClearSelection()
    End Sub

    Private Sub GetDonationTotals()
        For Each row As DataRow In dtDonations.Rows
            ' Every row counts, including those with no amount. For example, amounts 100, null and
            ' 50 give 3 donations and a total of 150.
            m_noOfDonations += 1
            If Not IsDBNull(row("Amount")) Then
                m_totalOfDonations += CDbl(row("Amount"))
            End If
        Next
        ' The total is shown in currency format with no decimals, and the count with thousands
        ' grouping.
        lblDonationTotal.Text = FormatCurrency(m_totalOfDonations, 0)
        lblDonationCount.Text = Format(m_noOfDonations, "#,0")
    End Sub

    ''' <summary>
    ''' Returns the index of the one selected row, or -1 after showing why there is none.
    ''' </summary>
    Private Function SelectedDonation() As Integer
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case dgvDonations.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a donation"
                Return -1
            Case 1
                Return dgvDonations.SelectedRows(0).Index
            Case Else
                lblMessage.Text = "Please select only one donation"
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Makes the donor of the row the current PCO for the next screen.
    ''' </summary>
    Private Sub SetDonor(index As Integer)
        ' Column 0 is ID, which becomes g_recordID for Frm1Donation. Column 1 is personID.
        g_recordID = CLng(dgvDonations(0, index).Value)
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_peopleIDs.Add(CStr(dgvDonations(1, index).Value))
        g_peopleNames.Add(CStr(dgvDonations("Last Name", index).Value))
        ' g_peopleIDs and g_peopleNames hold only this donor when SetPCOGlobals runs.
        peopleDB.SetPCOGlobals()
        ' A personID that is not numeric throws here.
        g_personID = CLng(g_peopleIDs(0))
        g_requestingForm = Me.Name
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' No donor is chosen yet: Frm1Donation offers the list of PCOs.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        ' The identification, the photo and g_recordID 0 are cleared, so the add screen shows
        ' nothing left over from an earlier donor or record.
        g_pcoIdentification = String.Empty
        g_pcoPhoto = Nothing
        g_recordID = 0
        g_mode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Donation"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim index As Integer = SelectedDonation()
        If index < 0 Then Exit Sub
        SetDonor(index)
        g_mode = "edit"
        g_navChoice = "Frm1Donation"
        forwardNav(g_navChoice)
    End Sub

    Private Sub dgvDonations_DoubleClick(sender As Object, e As EventArgs) Handles dgvDonations.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim index As Integer = SelectedDonation()
        If index < 0 Then Exit Sub
        ' Only OK deletes. Cancel leaves everything unchanged.
        Dim result As DialogResult = MessageBox.Show("Confirm Deletion of donation", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = DialogResult.OK Then
            ' The donation is deleted by the ID in column 0. On failure the list stays as it was
            ' and nothing is navigated.
            If Not donationsDB.DeleteDonation(CInt(dgvDonations(0, index).Value)) Then
                MessageBox.Show("Error occurred on delete record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' This screen is reopened by backwardNav, so the list and totals are fresh.
            g_message = "Donation Deleted"
            ' g_requestingForm is set to this form's name before backwardNav runs.
            g_requestingForm = Me.Name
            backwardNav()
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Any exception from Process.Start, such as having no handler to open the page, falls
            ' back to the message below.
            Process.Start("https://www.docs.example/User-Guide-V2/adding_and_managing_donations.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

End Class
