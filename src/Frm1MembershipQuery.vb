''' <summary>
''' A Windows Forms screen that queries membership records and lists them in DgvPeople. It runs in
''' one of two modes: by member status and membership type, or, with chkboxOther ticked, by new or
''' renewal memberships received between two dates. setScreenVariables copies the option buttons,
''' checkbox and date pickers into cMembershipQueryScreenVariables fields. The query handler then
''' picks one of three data calls, replaces dsQueryRecs and rebuilds the grid columns with FillGrid
''' or FillGrid2 before binding, and setTotalsLabel writes a count sentence. Selected rows feed
''' shared globals such as g_peopleIDs, g_recordID and g_personID before navigation to the person or
''' history forms, and up to ten selected rows can be comp'ed a membership running to a year's end.
''' </summary>
Public Class Frm1MembershipQuery
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Result of the latest query. Its table dtMembershipQueryRecords becomes the grid's
    ''' DataSource, and setTotalsLabel and the last-name filter read it. Each query replaces this
    ''' object with the DataSet the data call returns.
    ''' </summary>
    Private dsQueryRecs As DataSet = New DataSet
    ''' <summary>
    ''' Membership types loaded by setRadioButtonsText; the row order decides which of rb1 to rb5
    ''' shows which type.
    ''' </summary>
    Private dsMembershipTypes As DataSet = New DataSet
    ''' <summary>
    ''' Column positions of these fields in DgvPeople, reset by FillGrid and FillGrid2 because the
    ''' two layouts differ: email sits at 7 or 8 and mailList at 8 or 9.
    ''' </summary>
    Dim m_LastNameIndex As Integer = 0
    Dim m_FirstNameIndex As Integer = 0
    Dim m_EmailIndex As Integer = 0
    Dim m_IdIndex As Integer = 0
    Dim m_MailListIndex As Integer = 0

    ''' <summary>
    ''' Order matters here: setRadioButtonsText labels rb1 to rb5 before rbAll is checked, and
    ''' checking rbCurrentMembers runs changeButtonStates, which re-enables pnTypes and checks rbAll
    ''' too. grpboxTimes stays disabled until chkboxOther is ticked. Any exception in these steps is
    ''' logged with its stack trace and shown only as a generic message.
    ''' </summary>
    Private Sub Frm1MembershipQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            lblTitle.Text = "Query Memberships"
            SetFormCommonCode()

            dateConversion()

            BtnEdit.Enabled = True
            setRadioButtonsText()
            rbCurrentMembers.Checked = True
            rbAll.Checked = True
            grpboxTimes.Enabled = False

            lblResults.Text = String.Empty

            TxtboxLastName.Focus()

            m_requestingForm = g_requestingForm

            ' Focus is left on BtnClose, and as AcceptButton it is also triggered by Enter when
            ' the focused control does not handle that key itself.
            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose


        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1MembershipQuery.Frm1MembershipQuery_Load: " +
                                        ex.Message + " : " + ex.StackTrace)

            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    ''' <summary>
    ''' Publishes this form's width to g_formWidth and shows any g_message left by an earlier screen
    ''' in lblMessage. The caption drops the first four characters of Me.Name, so
    ''' "Frm1MembershipQuery" becomes "MembershipQuery", giving myAppName - myAppVersion -
    ''' MembershipQuery. A name shorter than four characters would make Remove throw, which the Try
    ''' in the Load handler catches.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        Dim myAppIcon As Icon = New Icon(myIcon)
        Me.Icon = myAppIcon

        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName + " - " + myAppVersion + " - " + formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    ''' <summary>
    ''' Passes BtnClose as the only button for key handling. The form's KeyDown sees keys pressed in
    ''' child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub
    Private Function ValidData() As Boolean

        Return True

    End Function
    Private Sub SetInitialValues()

    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function


    ''' <summary>
    ''' Shows one type button per row of dtMembershipTypes, up to five: row 0 labels rb1, row 4
    ''' labels rb5, and rows from index 5 on get no button. rbAll appears only when there is at
    ''' least one type, and with an empty table every type button stays hidden. The trimmed text set
    ''' here is what setScreenVariables later passes as the query's type.
    ''' </summary>
    Private Sub setRadioButtonsText()
        rb1.Visible = False
        rb2.Visible = False
        rb3.Visible = False
        rb4.Visible = False
        rb5.Visible = False
        rbAll.Visible = False

        dsMembershipTypes = GetMembershipTypes("dtMembershipTypes")

        For i = 0 To dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count - 1
            Select Case i
                Case 0
                    rb1.Visible = True
                    rb1.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(i)("membershipType").ToString().Trim
                    rbAll.Visible = True
                Case 1
                    rb2.Visible = True
                    rb2.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(i)("membershipType").ToString().Trim
                Case 2
                    rb3.Visible = True
                    rb3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(i)("membershipType").ToString().Trim
                Case 3
                    rb4.Visible = True
                    rb4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(i)("membershipType").ToString().Trim
                Case 4
                    rb5.Visible = True
                    rb5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(i)("membershipType").ToString().Trim

            End Select
        Next

    End Sub

    Private Sub dateConversion()
        dateTimePickerDateConversion(dtpBeginDate)
        dateTimePickerDateConversion(dtpEndDate)

    End Sub

    ''' <summary>
    ''' Handles lblGo.Click, the same event as lblGo_Click further down, which runs the same query
    ''' steps. This handler also clears lblMessage and g_message first.
    ''' </summary>
    Private Sub BtnSubmit_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Clear empties the tables of the DataSet the grid is still bound to, so the old rows
        ' disappear before the new DataSet replaces the field.
        dsQueryRecs.Clear()
        ' This call must come first, because the branches below and setTotalsLabel read the
        ' cMembershipQueryScreenVariables fields it assigns.
        setScreenVariables()

        ' Status mode: a type of "All" uses the untyped query, and any other type passes the
        ' button's text as a filter; both use FillGrid's 14-column layout. Period mode queries new
        ' or renewal memberships between the two dates and uses FillGrid2, which adds a
        ' newOrRenewal column.
        If chkboxOther.Checked = False Then
            If (cMembershipQueryScreenVariables.type = "All") Then
                dsQueryRecs = GetMembershipRecordsForQuery("dtMembershipQueryRecords", cMembershipQueryScreenVariables.currentFormerExpiringNever, g_rescueAcronym)
            Else
                dsQueryRecs = GetMembershipRecordsWithType("dtMembershipQueryRecords", cMembershipQueryScreenVariables.currentFormerExpiringNever, cMembershipQueryScreenVariables.type, g_rescueAcronym)

            End If
            FillGrid(dsQueryRecs)
        Else
            dsQueryRecs = GetNewRenewalMembers("dtMembershipQueryRecords", cMembershipQueryScreenVariables.newOrRenewal, cMembershipQueryScreenVariables.beginDate, cMembershipQueryScreenVariables.endDate)
            FillGrid2(dsQueryRecs)
        End If

        TxtboxLastName.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's columns by hand and then binds. With AutoGenerateColumns off, only these
    ''' columns appear, each taking data from the table column whose name matches its
    ''' DataPropertyName. The parameter shadows the field of the same name, but callers pass the
    ''' field itself, so setTotalsLabel counts the rows being bound.
    ''' </summary>
    Private Sub FillGrid(dsQueryRecs)

        DgvPeople.Columns.Clear()

        ' These record where each field lands in this layout. FillGrid2 sets other values because
        ' its extra column shifts email and mailList one place to the right.
        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 7
        m_IdIndex = 1
        m_MailListIndex = 8

        ' For the "Never" status, PopulatePeopleIds takes the person ID from column 0 (ID) instead
        ' of column 1 (personID).
        If cMembershipQueryScreenVariables.currentFormerExpiringNever = "Never" Then m_IdIndex = 0

        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)

        DgvPeople.AutoGenerateColumns = False
        Dim DataPropertyName() = {"ID", "personID", "lastName", "firstName", "membershipType",
                                  "receivedDate", "expirationDate", "email", "mailList", "notes",
                                  "street", "city", "state", "zip"}
        Dim HeaderText() = {"ID", "personID", "Last Name", "First Name", "Type",
                            "Date Rec'd", "Exp. Date", "Email", "MailList", "Notes",
                            "Street", "City", "State", "Zip"}

        ' Index 8 (mailList) gets a check box cell so the flag shows as a box; every other column
        ' uses a text cell.
        For i As Integer = 0 To 13

            Dim dgvColumn = New DataGridViewColumn()
            Dim dgvCell = New DataGridViewTextBoxCell()
            Dim dgvCheckBoxCell = New DataGridViewCheckBoxCell()
            If i = 8 Then
                With dgvColumn
                    .CellTemplate = dgvCheckBoxCell
                    .DataPropertyName = DataPropertyName(i)
                    .HeaderText = HeaderText(i)
                End With
                DgvPeople.Columns.Add(dgvColumn)
            Else

                With dgvColumn
                    .CellTemplate = dgvCell
                    .DataPropertyName = DataPropertyName(i)
                    .HeaderText = HeaderText(i)
                End With
                DgvPeople.Columns.Add(dgvColumn)
            End If
        Next

        '  they are not looking for personID or ID
        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(2).Width = 85
        DgvPeople.Columns(3).Width = 85
        DgvPeople.Columns(4).Width = 85
        DgvPeople.Columns(5).Width = 85
        DgvPeople.Columns(6).Width = 85
        DgvPeople.Columns(7).Width = 100
        DgvPeople.Columns(8).Width = 100
        DgvPeople.Columns(9).Width = 250
        DgvPeople.Columns(10).Width = 100
        DgvPeople.Columns(11).Width = 100
        DgvPeople.Columns(12).Width = 50
        DgvPeople.Columns(13).Width = 80

        ' DataSource is set after the columns exist, so binding fills these columns rather than
        ' adding new ones.
        With DgvPeople
            .DataSource = dsQueryRecs.Tables("dtMembershipQueryRecords")
        End With

        ' SelectRows then restores an earlier selection, whereas FillGrid2 only clears the
        ' selection.
        setTotalsLabel()
        SelectRows()

    End Sub


    ''' <summary>
    ''' Same approach as FillGrid, for the period query, with 15 columns. newOrRenewal sits at index
    ''' 5, so email moves to 8 and mailList, the check box column, moves to 9. m_IdIndex is always 1
    ''' in this layout.
    ''' </summary>
    Private Sub FillGrid2(dsQueryRecs)

        DgvPeople.Columns.Clear()

        m_LastNameIndex = 2
        m_FirstNameIndex = 3
        m_EmailIndex = 8
        m_IdIndex = 1
        m_MailListIndex = 9

        DgvPeople.AutoGenerateColumns = False
        Dim DataPropertyName() = {"ID", "personID", "lastName", "firstName", "membershipType",
                                  "newOrRenewal", "receivedDate", "expirationDate", "email", "mailList",
                                  "notes", "street", "city", "state", "zip"}
        Dim HeaderText() = {"ID", "personID", "Last Name", "First Name", "Type",
                            "New or Renewal", "Date Rec'd", "Exp. Date", "Email", "MailLIst",
                            "Notes", "Street", "City", "State", "Zip"}

        For i As Integer = 0 To 14

            Dim dgvColumn = New DataGridViewColumn()
            Dim dgvCell = New DataGridViewTextBoxCell()
            Dim dgvCheckBoxCell = New DataGridViewCheckBoxCell()

            If i = 9 Then
                With dgvColumn
                    .CellTemplate = dgvCheckBoxCell
                    .DataPropertyName = DataPropertyName(i)
                    .HeaderText = HeaderText(i)
                End With
                DgvPeople.Columns.Add(dgvColumn)
            Else

                With dgvColumn
                    .CellTemplate = dgvCell
                    .DataPropertyName = DataPropertyName(i)
                    .HeaderText = HeaderText(i)
                End With
                DgvPeople.Columns.Add(dgvColumn)
            End If
        Next

        '  they are not looking for personID or ID
        DgvPeople.Columns(0).Visible = False
        DgvPeople.Columns(1).Visible = False
        DgvPeople.Columns(2).Width = 85
        DgvPeople.Columns(3).Width = 85
        DgvPeople.Columns(4).Width = 85
        DgvPeople.Columns(5).Width = 85
        DgvPeople.Columns(6).Width = 85
        DgvPeople.Columns(7).Width = 100
        DgvPeople.Columns(8).Width = 100
        DgvPeople.Columns(9).Width = 250
        DgvPeople.Columns(10).Width = 100
        DgvPeople.Columns(11).Width = 100
        DgvPeople.Columns(12).Width = 50
        DgvPeople.Columns(13).Width = 80
        DgvPeople.Columns(14).Width = 80

        With DgvPeople
            .DataSource = dsQueryRecs.Tables("dtMembershipQueryRecords")
        End With

        setTotalsLabel()
        ' No row is selected after a period query, so PopulatePeopleIds finds nothing until the
        ' user picks a row.
        DgvPeople.ClearSelection()
    End Sub


    ''' <summary>
    ''' A single result row is selected outright. Otherwise, a positive g_recordID selects the row
    ''' whose column 0 holds that ID. For example, a g_recordID of 57 left by PopulatePeopleIds
    ''' selects the row with ID 57. A g_recordID of zero or less leaves nothing selected.
    ''' </summary>
    Private Sub SelectRows()

        DgvPeople.ClearSelection()

        If DgvPeople.Rows.Count = 1 Then
            DgvPeople.Rows(0).Selected = True
        Else
            If g_recordID > 0 Then
                For i As Integer = 0 To DgvPeople.RowCount - 1
                    If g_recordID = DgvPeople.Rows(i).Cells(0).Value Then
                        DgvPeople.Rows(i).Selected = True
                        Exit For
                    End If
                Next

                ' Scrolls so the selected row is the first one displayed; if no row matched, the
                ' grid is not scrolled.
                For i As Integer = 0 To DgvPeople.RowCount - 1
                    If DgvPeople.Rows(i).Selected = True Then
                        DgvPeople.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next

            End If
        End If

    End Sub
    ''' <summary>
    ''' Comps a membership for each selected row, running to a December 31. Before anything is
    ''' written, the method applies a row limit and a month check, asks for confirmation with a list
    ''' of names, and requires a note.
    ''' </summary>
    Private Sub BtnCompSelected_Click(sender As Object, e As EventArgs) Handles BtnCompSelected.Click
        lblMessage.Text = String.Empty

        ' SelectedRows counts whole-row selections; more than ten stops here with a message and
        ' nothing is changed.
        If DgvPeople.SelectedRows.Count > 10 Then
            lblMessage.Text = "Please limit your selected rows to 10"
            Exit Sub
        End If

        ' Only January, November and December pass; in any other month the method returns here.
        If Date.Now.Month = 1 Or Date.Now.Month = 11 Or Date.Now.Month = 12 Then
        Else
            lblMessage.Text = "Renewals must occur between November and February"
            Exit Sub
        End If

        ' Builds one "Last, First" line per selected row from columns 2 and 3 for the confirmation
        ' text, listed in grid order.
        Dim pcos As String = String.Empty
        For i As Integer = 0 To DgvPeople.Rows.Count - 1
            If DgvPeople.Rows(i).Selected Then
                pcos = pcos & DgvPeople(2, i).Value & ", " & DgvPeople(3, i).Value & vbNewLine
            End If
        Next

        Select Case MessageBox.Show(pcos & vbNewLine & "Renew memberships of the these CPO's?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                Dim s_message As String = "Enter Notes - they are required"
                Dim s_title As String = "Notes"
                Dim s_default As String = "Membership comp'ed on " & Today.Date
                ' InputBox returns an empty string both when the text is cleared and when Cancel
                ' is pressed, so either one aborts. The default note carries today's date.
                Dim s_notes = InputBox(s_message, s_title, s_default)
                If s_notes = "" Then
                    lblMessage.Text = "Notes are required - renewal(s) cancelled"
                    Exit Sub
                End If

                renewMemberships(s_notes)
                Me.lblMessage.Text = "Membership(s) comp'ed"
            Case DialogResult.Cancel
                Exit Sub
        End Select

    End Sub

    Private Sub BtnProfile_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty

        PopulatePeopleIds()
        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        Else
            SetPCOGlobals()
            g_peopleMode = "view"
            g_navChoice = "Frm1History"
            forwardNav(g_navChoice)
        End If

    End Sub
    Private Sub BtnCopySelected_Click(sender As Object, e As EventArgs) Handles BtnCopySelected.Click
        lblMessage.Text = String.Empty

        CopySelection()

    End Sub
    ''' <summary>
    ''' Checking any of the three period options clears every status and type button, so only one
    ''' family of options holds a check.
    ''' </summary>
    Private Sub rbBoth_CheckedChanged(sender As Object, e As EventArgs) Handles rbBoth.CheckedChanged
        If rbBoth.Checked = True Then uncheckRadButtons()

    End Sub

    Private Sub rbNewMembers_CheckedChanged(sender As Object, e As EventArgs) Handles rbNewMembers.CheckedChanged
        If rbNewMembers.Checked = True Then uncheckRadButtons()
    End Sub

    Private Sub rbRenewals_CheckedChanged(sender As Object, e As EventArgs) Handles rbRenewals.CheckedChanged
        If rbRenewals.Checked = True Then uncheckRadButtons()
    End Sub
    ''' <summary>
    ''' Clears the type buttons rb1 to rb5 and rbAll plus the Current and Former status buttons;
    ''' rbExpiringMembers and rbNeverAMember are left as they are.
    ''' </summary>
    Private Sub uncheckRadButtons()
        rb1.Checked = False
        rb2.Checked = False
        rb3.Checked = False
        rb4.Checked = False
        rb5.Checked = False
        rbAll.Checked = False
        rbCurrentMembers.Checked = False
        rbFormerMembers.Checked = False

    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Filtering is skipped while the bound table has no rows, for example before the first
        ' query. A filter that hides every row still lets a later change filter again.
        If DgvPeople.DataSource IsNot Nothing AndAlso CType(DgvPeople.DataSource, DataTable).Rows.Count > 0 Then gridFilter(TxtboxLastName, "lastName", dsQueryRecs, "dtMembershipQueryRecords", DgvPeople)
    End Sub

    ''' <summary>
    ''' Switches between the two query modes. When ticked, the period group is enabled, the status
    ''' group and type panel are disabled, and rbBoth is checked as the default; its own handler
    ''' clears the status and type buttons again. When unticked, Current and All are restored, and
    ''' checking rbCurrentMembers runs changeButtonStates, which also clears rbNewMembers,
    ''' rbRenewals and rbBoth.
    ''' </summary>
    Private Sub chkboxOther_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxOther.CheckedChanged
        If chkboxOther.Checked = True Then
            grpboxTimes.Enabled = True
            uncheckRadButtons()
            grpboxMembershipTimes.Enabled = False
            pnTypes.Enabled = False
            rbBoth.Checked = True
        Else
            grpboxMembershipTimes.Enabled = True
            grpboxTimes.Enabled = False
            rbCurrentMembers.Checked = True
            rbAll.Checked = True
            pnTypes.Enabled = True
            rbBoth.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the form's option state into cMembershipQueryScreenVariables fields through a local
    ''' of that name. In period mode only newOrRenewal and the two dates are assigned. If none of
    ''' the three period buttons is checked, newOrRenewal keeps whatever value the new object starts
    ''' with.
    ''' </summary>
    Private Sub setScreenVariables()
        Dim cMembershipQueryScreenVariables As New cMembershipQueryScreenVariables
        cMembershipQueryScreenVariables.active = True

        If chkboxOther.Checked Then
            cMembershipQueryScreenVariables.chkboxOther = True

            If rbNewMembers.Checked Then
                cMembershipQueryScreenVariables.newOrRenewal = "New"
            ElseIf rbRenewals.Checked Then
                cMembershipQueryScreenVariables.newOrRenewal = "Renewal"
            ElseIf rbBoth.Checked Then
                cMembershipQueryScreenVariables.newOrRenewal = "Both"
            End If

            ' Only the calendar date of each picker is passed, with the time part set to midnight.
            cMembershipQueryScreenVariables.beginDate = dtpBeginDate.Value.Date
            cMembershipQueryScreenVariables.endDate = dtpEndDate.Value.Date

        Else

            cMembershipQueryScreenVariables.chkboxOther = False

            If rbCurrentMembers.Checked Then
                cMembershipQueryScreenVariables.currentFormerExpiringNever = "Current"
            ElseIf rbFormerMembers.Checked Then
                cMembershipQueryScreenVariables.currentFormerExpiringNever = "Former"
            ElseIf rbExpiringMembers.Checked Then
                cMembershipQueryScreenVariables.currentFormerExpiringNever = "Expiring"
            ElseIf rbNeverAMember.Checked Then
                ' Never forces type "All", but the pnTypes loop below still runs, and a checked
                ' type button there would replace it.
                cMembershipQueryScreenVariables.currentFormerExpiringNever = "Never"
                cMembershipQueryScreenVariables.type = "All"
            Else
                ' With no status button checked, a bare "error" message is shown and the method
                ' carries on without assigning the status field.
                MessageBox.Show("error")
            End If

            ' Takes the Text of the checked RadioButton in pnTypes as type. RadioButtons sharing a
            ' container normally exclude each other, so at most one text is picked. The type is
            ' "All" only when that button's text reads "All" or when the Never branch set it.
            For Each item In pnTypes.Controls
                If TypeOf (item) Is RadioButton Then
                    If CType(item, RadioButton).Checked = True Then
                        cMembershipQueryScreenVariables.type = CType(item, RadioButton).Text
                    End If
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Fills the shared g_recordID, g_peopleIDs and g_peopleNames from the selected grid row for
    ''' the navigation that follows. Both lists are cleared first, so with no selection or an empty
    ''' grid they stay empty, and BtnEdit_Click tests g_peopleIDs.Count = 0 to stop.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()

        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected = True Then

                    ' Exit For takes only the first selected row in grid order, not in the order
                    ' it was clicked. g_recordID comes from column 0 (ID), the person ID from
                    ' m_IdIndex (column 1, or 0 for those never a member, who have no membership
                    ' row) and the name from column 2 (lastName).
                    g_recordID = CLng(DgvPeople.Rows(i).Cells(0).Value)
                    g_peopleIDs.Add(CStr(DgvPeople.Rows(i).Cells(m_IdIndex).Value))
                    g_peopleNames.Add(CStr(DgvPeople.Rows(i).Cells(2).Value))
                    Exit For

                End If

            Next

        End If

    End Sub
    ''' <summary>
    ''' Writes a sentence about the row count of the freshly loaded table. The sentence is chosen
    ''' first by mode and then by newOrRenewal, or by status and type. The mode is read live from
    ''' chkboxOther, while the other choices come from cMembershipQueryScreenVariables.
    ''' </summary>
    Private Sub setTotalsLabel()

        Dim recCount As Integer = dsQueryRecs.Tables("dtMembershipQueryRecords").Rows.Count

        If chkboxOther.Checked Then

            If (cMembershipQueryScreenVariables.newOrRenewal = "Both") Then

                ' Format with "##,#" renders 0 as an empty string, which is why a zero count gets
                ' its own sentence; 1234 renders as 1,234 with the culture's group separator.
                If recCount = 0 Then
                    lblResults.Text = "There were no memberships gained during this time period"
                Else

                    lblResults.Text = "Memberships gained during this time period were " + Format(recCount, "##,#")
                End If

            ElseIf cMembershipQueryScreenVariables.newOrRenewal = "New" Then
                If recCount = 0 Then
                    lblResults.Text = "There were no new memberships in this time period"
                Else
                    lblResults.Text = "New memberships during this time period were " + Format(recCount, "##,#")
                End If

            ElseIf cMembershipQueryScreenVariables.newOrRenewal = "Renewal" Then
                If recCount = 0 Then
                    lblResults.Text = "There were no renewals in this time period"
                Else
                    lblResults.Text = "Membership renewals during this time period were " + Format(recCount, "##,#")
                End If

            End If
        Else
            If (cMembershipQueryScreenVariables.currentFormerExpiringNever = "Current") Then

                If cMembershipQueryScreenVariables.type = "All" Then
                    If recCount = 0 Then
                        lblResults.Text = "There are no current members"
                    Else
                        lblResults.Text = "There are " + Format(recCount, "##,#") + " current members"
                    End If
                Else
                    lblResults.Text = "There are " + Format(recCount, "##,#") + " current " + cMembershipQueryScreenVariables.type + " members"
                End If

            ElseIf (cMembershipQueryScreenVariables.currentFormerExpiringNever = "Former") Then
                If cMembershipQueryScreenVariables.type = "All" Then
                    If recCount = 0 Then
                        lblResults.Text = "There are no former members"
                    Else
                        lblResults.Text = "There are " + Format(recCount, "##,#") + " former members"
                    End If
                Else
                    lblResults.Text = "There are " + Format(recCount, "##,#") + " former " + cMembershipQueryScreenVariables.type + " members"
                End If

            ElseIf (cMembershipQueryScreenVariables.currentFormerExpiringNever = "Expiring") Then
                If cMembershipQueryScreenVariables.type = "All" Then
                    If recCount = 0 Then
                        lblResults.Text = "There are no expiring members"
                    Else
                        lblResults.Text = "There are " + Format(recCount, "##,#") + " expiring members"
                    End If
                Else
                    lblResults.Text = "There are " + Format(recCount, "##,#") + " expiring " + cMembershipQueryScreenVariables.type + " members"
                End If
            ElseIf (cMembershipQueryScreenVariables.currentFormerExpiringNever = "Never") Then
                lblResults.Text = "There are " + Format(recCount, "##,#") + " that have never been members"

            End If
        End If

    End Sub
    ''' <summary>
    ''' Selecting Current runs changeButtonStates, which clears the period buttons, checks rbAll and
    ''' re-enables pnTypes; the Former and Expiring handlers below call it too.
    ''' </summary>
    Private Sub rbCurrentMembers_CheckedChanged(sender As Object, e As EventArgs) Handles rbCurrentMembers.CheckedChanged
        If rbCurrentMembers.Checked = True Then changeButtonStates()

    End Sub
    Private Sub rbFormerMembers_CheckedChanged(sender As Object, e As EventArgs) Handles rbFormerMembers.CheckedChanged
        If rbFormerMembers.Checked = True Then changeButtonStates()

    End Sub
    Private Sub rbExpiringMembers_CheckedChanged(sender As Object, e As EventArgs) Handles rbExpiringMembers.CheckedChanged
        changeButtonStates()
    End Sub


    ''' <summary>
    ''' Runs on both checking and unchecking. It clears the period buttons and rbAll and disables
    ''' pnTypes, leaving setScreenVariables to set type "All" for a Never query.
    ''' </summary>
    Private Sub rbNeverAMember_CheckedChanged(sender As Object, e As EventArgs) Handles rbNeverAMember.CheckedChanged
        rbNewMembers.Checked = False
        rbRenewals.Checked = False
        rbBoth.Checked = False
        rbAll.Checked = False
        pnTypes.Enabled = False

    End Sub

    Private Sub changeButtonStates()

        rbNewMembers.Checked = False
        rbRenewals.Checked = False
        rbBoth.Checked = False
        rbAll.Checked = True
        pnTypes.Enabled = True
    End Sub


    ''' <summary>
    ''' For each selected row, loads the person's master record and works out the target expiration.
    ''' Unless the record already has that date, it inserts a "Detail" membership and updates the
    ''' master record. g_peopleIDs is reset to each row's personID from column 1 in turn, so
    ''' afterwards it holds only the last one processed.
    ''' </summary>
    Private Sub renewMemberships(ByVal s_notes)

        For i As Integer = 0 To DgvPeople.Rows.Count - 1
            If DgvPeople.Rows(i).Selected Then
                g_peopleIDs.Clear()
                g_peopleIDs.Add(CStr(DgvPeople(1, i).Value))
                Dim dsMasterRecord As DataSet
                dsMasterRecord = membershipDB.GetMasterRecord("dtMembershipMasterRecord", g_peopleIDs(0))

                ' Rows(0) and the DateTime cast assume the person has a master record row with a
                ' date in expirationDate. Otherwise they throw, nothing in this method catches it,
                ' and rows handled earlier in the loop stay renewed.
                Dim exp As DateTime = CType(dsMasterRecord.Tables("dtMembershipMasterRecord").Rows(0).Item("expirationDate"), DateTime)

                Dim newExp As DateTime = CType("1900-01-01", DateTime)
                Dim mo As Integer = DateTime.Now.Month
                If (mo < 11) Then
                    newExp = DateSerial(DateTime.Now.Year, 12, 31)
                Else
                    newExp = DateSerial(DateTime.Now.Year + 1, 12, 31)
                End If
                ' A person whose expiration already equals the target date is skipped, so a
                ' repeated comp adds no second record. With ten rows selected and three already at
                ' the target, seven records are inserted.
                If (exp = newExp) Then
                    Continue For
                End If

                Dim cMemberShip As New cMemberShip

                cMemberShip.recType = "Detail"
                cMemberShip.receivedDate = Today.Date()
                ' The type comes from the grid's column 4, so the comp keeps the type shown for
                ' that row.
                cMemberShip.membershipType = CStr(DgvPeople(4, i).Value)

                ' As in the skip check above, November and December move the new expiration into
                ' the next year. A comp on January 10 of Y runs to December 31 of Y; one on
                ' November 2 of Y runs to December 31 of Y+1.
                If DateTime.Now.Month > 10 Then
                    cMemberShip.expirationDate = DateSerial(DateTime.Now.Year + 1, 12, 31)
                Else
                    cMemberShip.expirationDate = DateSerial(DateTime.Now.Year, 12, 31)
                End If

                cMemberShip.notes = CStr(s_notes)
                cMemberShip.personID = CLng(g_peopleIDs(0))
                InsertMembershipRecord(cMemberShip)
                cMemberShip.updateTheMasterRecord()
            End If
        Next

    End Sub
    ''' <summary>
    ''' Copies the selected cells through GetClipboardContent, whose format follows the grid's
    ''' ClipboardCopyMode. An ExternalException, raised when the clipboard cannot be opened, becomes
    ''' a retry message; other exceptions are not caught here.
    ''' </summary>
    Private Sub CopySelection()

        '  Copy selected
        If DgvPeople.SelectedCells.Count > 0 Then
            Try
                'Copy to clipboard 
                If DgvPeople.GetCellCount(DataGridViewElementStates.Selected) > 0 Then

                    Clipboard.SetDataObject(DgvPeople.GetClipboardContent())
                    Me.lblMessage.Text = "Selection Copied"
                End If

            Catch ex As System.Runtime.InteropServices.ExternalException
                Me.lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            Me.lblMessage.Text = "You must select some content"
        End If

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the user guide page through Process.Start. A failure to start it, of any exception
    ''' type, shows a message and ends the handler.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://www.helpdesk.example/User-Guide-V2/querying_memberships.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' DoubleClick fires for a double-click anywhere on the grid, headers included. BtnEdit_Click
    ''' then acts on the selected row, so a double-click that leaves nothing selected shows "Please
    ''' select a PCO".
    ''' </summary>
    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick

        BtnEdit_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Repeats the query steps of BtnSubmit_Click, which handles this same event, but leaves
    ''' lblMessage and g_message untouched.
    ''' </summary>
    Private Sub lblGo_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        dsQueryRecs.Clear()
        setScreenVariables()

        If chkboxOther.Checked = False Then
            If (cMembershipQueryScreenVariables.type = "All") Then
                dsQueryRecs = GetMembershipRecordsForQuery("dtMembershipQueryRecords", cMembershipQueryScreenVariables.currentFormerExpiringNever, g_rescueAcronym)
            Else
                dsQueryRecs = GetMembershipRecordsWithType("dtMembershipQueryRecords", cMembershipQueryScreenVariables.currentFormerExpiringNever, cMembershipQueryScreenVariables.type, g_rescueAcronym)

            End If
            FillGrid(dsQueryRecs)
        Else
            dsQueryRecs = GetNewRenewalMembers("dtMembershipQueryRecords", cMembershipQueryScreenVariables.newOrRenewal, cMembershipQueryScreenVariables.beginDate, cMembershipQueryScreenVariables.endDate)
            FillGrid2(dsQueryRecs)
        End If

        TxtboxLastName.Focus()
    End Sub

    ''' <summary>
    ''' Requires exactly one selected row; none and several each get their own message. It stores
    ''' column 0 (ID) in g_peopleIDs, and when that differs from g_personID it calls SetPCOGlobals
    ''' before g_personID takes the new value.
    ''' </summary>
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Select Case DgvPeople.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a PCO"
            Case 1
                g_peopleIDs.Clear()
                g_peopleNames.Clear()
                For i As Integer = 0 To DgvPeople.Rows.Count - 1
                    If DgvPeople.Rows(i).Selected Then
                        g_peopleIDs.Add(CStr(DgvPeople(0, i).Value))
                        g_peopleNames.Add(CStr(DgvPeople(2, i).Value))
                        Exit For
                    End If
                Next

                ' When the values match, SetPCOGlobals is skipped and the globals already set for
                ' that person are kept.
                If (g_peopleIDs(0)) <> g_personID Then
                    SetPCOGlobals()
                    g_personID = CLng(g_peopleIDs(0))
                End If

                ' Records this form's name in g_requestingForm before forwardNav opens
                ' Frm1History.
                g_requestingForm = Me.Name
                g_navChoice = "Frm1History"
                forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "You may select only one PCO"
        End Select

    End Sub

    ''' <summary>
    ''' Opens the first selected person in Frm1Person in edit mode. g_requestingForm is set before
    ''' the selection check, so it holds this form's name even when nothing is selected and no
    ''' navigation happens.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_requestingForm = Me.Name
        lblMessage.Text = String.Empty
        PopulatePeopleIds()

        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Exit Sub
        Else

            SetPCOGlobals()
            g_peopleMode = "edit"
            g_navChoice = "Frm1Person"
            forwardNav(g_navChoice)

        End If


    End Sub
End Class
