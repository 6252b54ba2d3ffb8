''' <summary>
''' Donations in a date range (all, electronic or in kind), or the top donors of the range by amount
''' or by count. The choices are kept in cDonationQueryScreenVariables while the user visits History
''' or Edit, so the same results come back on return.
''' </summary>
Public Class Frm1DonationQuery
    ''' <summary>
    ''' Copy of g_requestingForm, taken when SetFormCommonCode runs at load.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the result of the latest RunQuery. TotalAmount reads its "dtDonationQueryRecords"
    ''' table, so TotalAmount is only called after RunQuery has put a non-Nothing set here.
    ''' </summary>
    Private dsQueryRecs As DataSet = New DataSet

    Private Sub Frm1DonationQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Query Donations"
            SetFormCommonCode()
            lblResults.Text = String.Empty

            ' setScreenVariables sets this flag just before leaving for History or Edit. It is
            ' cleared at once, so the saved choices are restored one time only, and any later
            ' plain open starts a fresh query.
            If cDonationQueryScreenVariables.active Then
                cDonationQueryScreenVariables.active = False
                dtpBeginDate.Value = cDonationQueryScreenVariables.beginDate
                dtpEndDate.Value = cDonationQueryScreenVariables.endDate
                ' Each radio button gets the stored Boolean. Only the one that was checked when
                ' saving is True.
                rbAll.Checked = cDonationQueryScreenVariables.all
                rbElectronic.Checked = cDonationQueryScreenVariables.electronic
                rbInKind.Checked = cDonationQueryScreenVariables.inKind
                rbAmount.Checked = cDonationQueryScreenVariables.amount
                rbCount.Checked = cDonationQueryScreenVariables.count
                ' The restored query runs straight away, without ValidData, so the restored dates
                ' are not checked again.
                RunQuery()
            Else
                ' A new query starts on the current year.
                dtpBeginDate.Value = New Date(Today.Year, 1, 1)
                ' .Date drops the time of day, so the range ends on today's date.
                dtpEndDate.Value = Today.Date
                rbAll.Checked = True
            End If

            BtnGo.Select()
            ' Enter presses Go, so typing dates and pressing Enter runs the query.
            Me.AcceptButton = BtnGo
        Catch ex As Exception
            ' The log gets the message and the stack trace. The user sees only the generic text.
            WriteErrorLog("Error occurred:  Frm1DonationQuery.Frm1DonationQuery_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        ' g_message carries a note from the screen that opened this one into the message label.
        lblMessage.Text = g_message

        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1DonationQuery" becomes "DonationQuery" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Key handling goes to the shared frmKeyDown, with only the Close button supplied.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' Both sides are compared as dates only, so the times held by the pickers do not matter.
        ' Equal dates pass and make a one-day range.
        If dtpBeginDate.Value.Date > dtpEndDate.Value.Date Then
            lblMessage.Text = "Begin date cannot be after end date"
            dtpBeginDate.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub setScreenVariables()
        ' Setting this flag makes the next load of this form restore the choices below instead of
        ' starting on the current year.
        cDonationQueryScreenVariables.active = True
        cDonationQueryScreenVariables.beginDate = dtpBeginDate.Value.Date
        cDonationQueryScreenVariables.endDate = dtpEndDate.Value.Date
        cDonationQueryScreenVariables.all = rbAll.Checked
        cDonationQueryScreenVariables.electronic = rbElectronic.Checked
        cDonationQueryScreenVariables.inKind = rbInKind.Checked
        cDonationQueryScreenVariables.amount = rbAmount.Checked
        cDonationQueryScreenVariables.count = rbCount.Checked
        ' The results text is saved together with the choices.
        cDonationQueryScreenVariables.lblResultsText = lblResults.Text
    End Sub

    Private Sub BtnGo_Click(sender As Object, e As EventArgs) Handles BtnGo.Click
        lblMessage.Text = String.Empty
        ' Both the label and the global are cleared, so an old message neither shows here nor
        ' follows to the next screen.
        g_message = String.Empty
        If Not ValidData() Then Exit Sub
        RunQuery()
    End Sub

    Private Sub RunQuery()
        ' Both bounds are taken as dates at midnight. Whether the end day counts in full is
        ' decided by donationsDB.
        Dim beginDate As Date = dtpBeginDate.Value.Date
        Dim endDate As Date = dtpEndDate.Value.Date
        Dim kind As String
        ' Amount and count are tested first. Only when neither is checked do the all, electronic
        ' and in-kind choices reach the query, and then all three flags are passed.
        If rbAmount.Checked Then
            dsQueryRecs = donationsDB.GetTopDonorsByAmount("dtDonationQueryRecords", beginDate, endDate)
            kind = "Top donors by amount"
        ElseIf rbCount.Checked Then
            dsQueryRecs = donationsDB.GetTopDonorsByCount("dtDonationQueryRecords", beginDate, endDate)
            kind = "Top donors by count"
        Else
            dsQueryRecs = donationsDB.GetRecordsForDonationsQuery("dtDonationQueryRecords", beginDate, endDate, rbAll.Checked, rbElectronic.Checked, rbInKind.Checked)
            If rbElectronic.Checked Then
                kind = "Electronic donations"
            ElseIf rbInKind.Checked Then
                kind = "In kind donations"
            Else
                kind = "Donations"
            End If
        End If

        ' Unbinding first means a query that returns Nothing leaves an empty grid rather than the
        ' previous results.
        DgvDonations.DataSource = Nothing
        If dsQueryRecs Is Nothing Then
            lblResults.Text = String.Empty
            Exit Sub
        End If
        ' The grid is bound before the summary is built, so DgvDonations.Rows.Count counts the new
        ' table.
        FillGrid()
        ' The count query returns the number of donations in the amount column.
        Dim total As String = FormatCurrency(TotalAmount(), 0)
        ' In count mode, rows holding 5 and 3 give "8 donations". Otherwise a total of 1250.6 is
        ' shown with no decimals, as 1,251 in the current culture's currency format.
        If rbCount.Checked Then total = FormatNumber(TotalAmount(), 0) & " donations"
        ' TriState.True groups the digits of the row count, so 1234 rows shows as "1,234 rows".
        lblResults.Text = kind & " " & beginDate.ToShortDateString & " - " & endDate.ToShortDateString & ": " &
            FormatNumber(DgvDonations.Rows.Count, 0, , , TriState.True) & " rows, " & total
    End Sub

    Private Function TotalAmount() As Double
        Dim total As Double = 0
        For Each row As DataRow In dsQueryRecs.Tables("dtDonationQueryRecords").Rows
            ' DBNull amounts are skipped. An empty table gives 0.
            If Not IsDBNull(row("amount")) Then total += CDbl(row("amount"))
        Next
        Return total
    End Function

    ''' <summary>
    ''' personID is column 1 of the donation list and column 0 of the donor lists; both are hidden
    ''' and read by name.
    ''' </summary>
    Private Sub FillGrid()
        DgvDonations.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        DgvDonations.DataSource = dsQueryRecs.Tables("dtDonationQueryRecords")
        ' Only the donation list has donationID, so it is hidden only when present. BtnEdit_Click
        ' uses the same test to pick where to go.
        If DgvDonations.Columns.Contains("donationID") Then
            DgvDonations.Columns("donationID").Visible = False
        End If
        ' These columns are looked up by name in every result shape. If one is missing,
        ' Columns(name) gives Nothing and the line throws.
        DgvDonations.Columns("personID").Visible = False
        DgvDonations.Columns("lastName").HeaderText = "Last Name"
        DgvDonations.Columns("firstName").HeaderText = "First Name"
        DgvDonations.Columns("notes").HeaderText = "Notes"
        DgvDonations.Columns("notes").Width = 300
        ' In count mode the amount column holds a number of donations, so it gets no currency
        ' format.
        If rbCount.Checked Then
            DgvDonations.Columns("amount").HeaderText = "Donations"
        Else
            DgvDonations.Columns("amount").HeaderText = "Amount"
            DgvDonations.Columns("amount").DefaultCellStyle.Format = "c"
        End If
        ' No row starts selected, so Edit or History first asks the user to pick one.
        DgvDonations.ClearSelection()
    End Sub

    ''' <summary>
    ''' Returns the index of the one selected row, or -1 after showing why there is none.
    ''' </summary>
    Private Function SelectedRow() As Integer
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case DgvDonations.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a row"
                Return -1
            Case 1
                ' This is the grid's own row index. SetPerson and BtnEdit_Click read cells with
                ' the same index, so a grid sorted by the user still gives the row that was
                ' clicked.
                Return DgvDonations.SelectedRows(0).Index
            Case Else
                lblMessage.Text = "You may only select one row"
                Return -1
        End Select
    End Function

    Private Sub SetPerson(index As Integer)
        ' Both lists are cut down to this one person before peopleDB.SetPCOGlobals runs.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_peopleIDs.Add(CStr(DgvDonations("personID", index).Value))
        g_peopleNames.Add(CStr(DgvDonations("lastName", index).Value))
        peopleDB.SetPCOGlobals()
        ' The ID string just stored is converted back to a number, so a non-numeric personID
        ' throws here.
        g_personID = CLng(g_peopleIDs(0))
        ' The choices are saved before leaving, so the return trip to this form reruns the same
        ' query.
        setScreenVariables()
        ' The next screen finds this form's name in g_requestingForm.
        g_requestingForm = Me.Name
    End Sub

    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        Dim index As Integer = SelectedRow()
        If index < 0 Then Exit Sub
        SetPerson(index)
        ' History opens in view mode for the selected person.
        g_peopleMode = "view"
        g_navChoice = "Frm1History"
        forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' A donation row opens that donation; a top-donor row opens the donor.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim index As Integer = SelectedRow()
        If index < 0 Then Exit Sub
        SetPerson(index)
        ' The presence of donationID tells a donation row, which edits that donation by its ID,
        ' from a top-donor row, which edits the person.
        If DgvDonations.Columns.Contains("donationID") Then
            g_recordID = CLng(DgvDonations("donationID", index).Value)
            g_mode = "edit"
            g_navChoice = "Frm1Donation"
        Else
            g_peopleMode = "edit"
            g_navChoice = "Frm1Person"
        End If
        forwardNav(g_navChoice)
    End Sub

    Private Sub DgvDonations_DoubleClick(sender As Object, e As EventArgs) Handles DgvDonations.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag makes the next open start on the current year, not on the last query.
        cDonationQueryScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Help shows only a fixed message box.
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
