''' <summary>
''' Records one membership payment for one person chosen from a grid, and offers jumps to the add,
''' edit, delete and history screens for that person. Load fills the membership-type radio buttons
''' from the database, binds the people grid, re-selects anyone already held in g_peopleIDs, and
''' then snapshots the editable controls so that Close can spot unsaved edits. The chosen person
''' travels between methods through the shared g_peopleIDs and g_peopleNames lists: row-header
''' clicks and the buttons refresh them from the grid, and validation, saving and the expiry lookup
''' all read entry 0. Saving validates, inserts a detail record, refreshes the master record and
''' then navigates back.
''' </summary>
Public Class Frm1Memberships
    Dim dsMembershipTypes As New DataSet
    Dim dsMembershipRecords As New DataSet
    Dim dsMembershipMasterRecord As New DataSet
    ''' <summary>
    ''' Still 1900-01-01 when Load copies it into the expiry picker's MinDate, so the picker starts
    ''' with no practical lower bound. setExpirationDateLabelText overwrites it later, but MinDate
    ''' is not set again.
    ''' </summary>
    Dim m_expirationDate As Date = "1900-01-01"
    Dim m_requestingForm As String = String.Empty
    Dim dsPeople As New DataSet
    ''' <summary>
    ''' Snapshot fields filled once by SetInitialValues and compared one by one in
    ''' CheckForFormChanges.
    ''' </summary>
    Dim m_initialMembershipRecordsID As Integer = 0
    Dim m_initialReceivedDate As Date = Today.Date
    Dim m_initialAmount As String = String.Empty
    Dim m_initialElectronic As Boolean = False
    Dim m_initialKind As Boolean = False
    Dim m_initialRadioButton5 As Boolean = False
    Dim m_initialRadioButton4 As Boolean = False
    Dim m_initialRadioButton3 As Boolean = False
    Dim m_initialRadioButton2 As Boolean = False
    Dim m_initialRadioButton1 As Boolean = False
    Dim m_initialMExpiryDate As Date = Today.Date
    Dim m_initialNotes As String = String.Empty

    ''' <summary>
    ''' The order of steps matters here. The radio buttons are built before the snapshot, so an
    ''' auto-checked single type does not count as a change. The grid is bound before SelectRows, so
    ''' there are rows to match against.
    ''' </summary>
    Private Sub Frm1Memberships_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Memberships"
            SetFormCommonCode()
            lblExpirationDate.Text = String.Empty
            setRadioButtonsText()

            ' With "PA" the expiry is the end of a calendar year. From July onward (Month > 6) it
            ' rolls over to the following year. For example, Month 7 gives "12/31/" with
            ' g_currentYear + 1.
            If g_rescueAcronym = "PA" Then
                If Date.Now.Month > 6 Then
                    ' In VB, + binds tighter than &, so the year is incremented numerically before
                    ' it is joined into the date string.
                    dtpExpirationDate.Value = CDate("12/31/" & g_currentYear + 1)
                Else
                    dtpExpirationDate.Value = CDate("12/31/" & g_currentYear)
                End If
            Else
                ' Any other value gives an expiry exactly one year from today.
                dtpExpirationDate.Value = Today.AddYears(1)
            End If


            dtpExpirationDate.MinDate = m_expirationDate
            ' Stops a received date later than today from being picked.
            dtpReceivedDate.MaxDate = Today.Date

            GetThePeopleList()
            SelectRows()

            ' Taken after every default above is in place, so none of those defaults counts as an
            ' edit.
            SetInitialValues()
            TxtboxLastName.Select()
            ' Pressing Enter anywhere on the form runs BtnSave_Click.
            Me.AcceptButton = BtnSave
            BtnSave.Focus()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Memberships.Frm1Memberships_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Copies this form's context out of the globals (requesting form, pending message) and
    ''' registers the form name in g_inputForms before styling the form.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Dim appIcon As Icon
        appIcon = New Icon(My.Resources.myIcon)
        Me.Icon = appIcon
        ' Drops the first four characters of the form name for the caption, so "Frm1Memberships"
        ' becomes "Memberships".
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetThePeopleList()
        If dsPeople IsNot Nothing Then
            dsPeople.Clear()
        End If

        ' Set just before the query and left at "All" afterwards.
        g_entityType = "All"
        dsPeople = peopleDB.GetPeopleByEntityType("dtPeople")
        ' The grid is bound only when rows come back. An empty or missing result leaves the grid's
        ' earlier binding untouched.
        If dsPeople IsNot Nothing AndAlso dsPeople.Tables("dtPeople").Rows.Count > 0 Then
            Fillgrid()
        End If
        Dim rowCount As Integer = 0
        rowCount = DgvPeople.Rows.Count
    End Sub

    ''' <summary>
    ''' Binds dtPeople to the grid and lays out its columns by name. The table must contain every
    ''' column named below; Columns("name") returns Nothing for a missing one, and the With block
    ''' would then throw.
    ''' </summary>
    Private Sub Fillgrid()
        Dim newCol As DataGridViewCheckBoxColumn
        Dim newNotesCol As DataGridViewTextBoxColumn
        DgvPeople.ClearSelection()
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DataGridView.DefaultFont, FontStyle.Bold)

        With DgvPeople
            .DataSource = dsPeople.Tables("dtPeople")
        End With
        If DgvPeople.Columns.Count > 0 Then
            With DgvPeople.Columns("ID")
                .Width = .MinimumWidth
                .Visible = False
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("lastName")
                .Width = 120
                .HeaderText = "Last Name"
                .Visible = True
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("firstName")
                .Width = 120
                .HeaderText = "First Name"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("street")
                .Width = 150
                .HeaderText = "Street"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("street2")
                .Width = 75
                .HeaderText = "Street2"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("city")
                .Width = 100
                .HeaderText = "City"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("state")
                .Width = 40
                .HeaderText = "State"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("zip")
                .Width = 70
                .HeaderText = "Zip"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("phone")
                .Width = 85
                .HeaderText = "Phone"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With DgvPeople.Columns("email")
                .Width = 100
                .HeaderText = "Email"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            ' An earlier "chk" column is removed first, so filling the grid again does not stack
            ' duplicate checkbox columns.
            If DgvPeople.Columns("chk") IsNot Nothing Then
                If DgvPeople.Columns("chk").Name = "chk" Then
                    DgvPeople.Columns.Remove("chk")
                End If
            End If
            newCol = New DataGridViewCheckBoxColumn()
            newCol.DataPropertyName = "mailList"
            DgvPeople.Columns.Add(newCol)
            newCol.HeaderText = "Mail List"
            newCol.Name = "chk"
            newCol.Width = 68
            With DgvPeople.Columns("mailList")
                .Visible = False
                .Width = .MinimumWidth
                .HeaderText = "Mail List"
            End With
            If DgvPeople.Columns("notesColumn") IsNot Nothing Then
                If DgvPeople.Columns("notesColumn").Name = "notesColumn" Then
                    DgvPeople.Columns.Remove("notesColumn")
                End If
            End If
            newNotesCol = New DataGridViewTextBoxColumn()
            newNotesCol.DataPropertyName = "notes"
            DgvPeople.Columns.Add(newNotesCol)
            newNotesCol.HeaderText = "Notes"
            newNotesCol.Name = "notesColumn"
            newNotesCol.Width = 200
            With DgvPeople.Columns("notes")
                .Visible = False
                .Width = .MinimumWidth
                .HeaderText = "Notes"
            End With
            ' Leaves no row selected after binding. SelectRows applies any selection afterwards.
            DgvPeople.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Hides every radio button in the group, then shows one per membership-type row, filling
    ''' RadioButton5 first and working down to RadioButton1. For example, 3 rows show RadioButton5,
    ''' 4 and 3 with the texts of rows 0, 1 and 2. A row count of 0 or more than 5 matches no Case,
    ''' so every button stays hidden.
    ''' </summary>
    Private Sub setRadioButtonsText()
        For Each ctrl As Control In grpboxTypes.Controls
            If TypeOf ctrl Is RadioButton Then
                DirectCast(ctrl, RadioButton).Visible = False
            End If
        Next
        dsMembershipTypes = membershipDB.GetMembershipTypes("dtMembershipTypes")
        Select Case dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count
            Case 1
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")
                ' With only one type available, it is pre-checked so the user does not have to
                ' pick it.
                RadioButton5.Checked = True
            Case 2
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType")
            Case 3
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType")
            Case 4
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType")
                RadioButton2.Visible = True
                RadioButton2.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(3).Item("membershipType")
            Case 5
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType")
                RadioButton2.Visible = True
                RadioButton2.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(3).Item("membershipType")
                RadioButton1.Visible = True
                RadioButton1.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(4).Item("membershipType")
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the master record for g_peopleIDs(0) and describes the latest expiry, or says that
    ''' none exists. The caller must put the person's ID into g_peopleIDs first.
    ''' </summary>
    Public Sub setExpirationDateLabelText()
        Dim membershipType As String = String.Empty
        dsMembershipMasterRecord = membershipDB.GetMasterRecord("dtMembershipMasterRecord", g_peopleIDs(0))
        If dsMembershipMasterRecord IsNot Nothing AndAlso dsMembershipMasterRecord.Tables("dtMembershipMasterRecord").Rows.Count > 0 Then
            ' ToShortDateString produces a string, which is converted back to a Date on
            ' assignment, so any time of day is dropped.
            m_expirationDate = Convert.ToDateTime(dsMembershipMasterRecord.Tables("dtMembershipMasterRecord").Rows(0).Item("expirationDate")).ToShortDateString
            membershipType = dsMembershipMasterRecord.Tables("dtMembershipMasterRecord").Rows(0).Item("membershipType")
            ' Only a date strictly after today counts as current; an expiry dated today is
            ' reported as already expired.
            If m_expirationDate > Today.Date Then
                lblExpirationDate.Text = "Current " & membershipType & " membership expires on " & m_expirationDate
            Else
                lblExpirationDate.Text = "Last " & membershipType & " membership expired on " & m_expirationDate
            End If
        Else
            lblExpirationDate.Text = "No Previous Memberships"
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes key presses to the shared helper along with the Close and Save buttons.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The loop makes two passes. Pass 0 only colours the group box red when no type is checked.
    ''' Pass 1 runs the real checks in order: a grid row is selected, a type is checked, the
    ''' received date is not after the expiry, and no record already exists for that person, type
    ''' and expiry. Pass 1 returns False with a message at the first failure. PopulatePeopleIds must
    ''' run first, because the last check reads g_peopleIDs(0).
    ''' </summary>
    Private Function ValidData() As Boolean
        For i As Integer = 0 To 1
            If i = 1 Then
                If DgvPeople.SelectedRows.Count = 0 Then
                    lblMessage.Text = "You must select a PCO"
                    Return False
                End If
            End If
            Dim membershipType As String = String.Empty
            Dim expirationDate As Date = "1900-01-01"
            Dim blnrbSelection As Boolean = False
            ' ctrl is typed as Object, so .checked and .text are late-bound calls, which need
            ' Option Strict Off.
            For Each ctrl As Object In grpboxTypes.Controls
                If TypeOf ctrl Is RadioButton Then
                    If ctrl.checked = True Then
                        blnrbSelection = True
                        membershipType = ctrl.text.trim
                        Exit For
                    End If
                End If
            Next
            If Not blnrbSelection Then
                ' ForeColor is an ambient property, so the group box colour would flow into its
                ' radio buttons. Resetting each button keeps the red on the group caption only.
                grpboxTypes.ForeColor = Color.Red
                For Each ctrl As Object In grpboxTypes.Controls
                    If TypeOf ctrl Is RadioButton Then
                        ctrl.ForeColor = SystemColors.ControlText
                    End If
                Next
                If i = 1 Then
                    lblMessage.Text = "You must indicate the type of membership"
                    Return False
                End If
            Else
                grpboxTypes.ForeColor = SystemColors.ControlText
            End If
            If i = 1 Then
                ' Compares full DateTime values, time of day included. Received today with an
                ' expiry one year later passes.
                If dtpReceivedDate.Value > dtpExpirationDate.Value Then
                    lblMessage.Text = "Error - Received date after Expiration Date"
                    Return False
                Else
                    expirationDate = dtpExpirationDate.Value.Date
                End If
            End If
            If i = 1 Then
                Dim dsPeopleTag As DataSet
                ' Looks up existing detail records for the checked type, the date-only expiry and
                ' the selected person. Any row returned blocks the save.
                dsPeopleTag = membershipDB.CheckForExistingMembership("dtMembershipDetailRecords", membershipType, expirationDate, g_peopleIDs(0))
                If dsPeopleTag IsNot Nothing AndAlso dsPeopleTag.Tables("dtMembershipDetailRecords").Rows.Count > 0 Then
                    If i = 1 Then
                        lblMessage.Text = "Membership record already exists"
                        DgvPeople.Focus()
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The flags here are only ever set to True and never reset, so this is meant to run once, at
    ''' Load.
    ''' </summary>
    Private Sub SetInitialValues()
        m_initialReceivedDate = dtpReceivedDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim
        If chkboxElectronic.Checked Then m_initialElectronic = True
        If chkboxInKind.Checked Then m_initialKind = True
        If RadioButton5.Checked Then m_initialRadioButton5 = True
        If RadioButton4.Checked Then m_initialRadioButton4 = True
        If RadioButton3.Checked Then m_initialRadioButton3 = True
        If RadioButton2.Checked Then m_initialRadioButton2 = True
        If RadioButton1.Checked Then m_initialRadioButton1 = True
        ' The value is parsed back from the picker's displayed text, so it holds no time of day.
        ' That matches the .Date comparison in CheckForFormChanges.
        m_initialMExpiryDate = CDate(dtpExpirationDate.Text.Trim)
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Declared without As, so it returns Object; callers test the boxed Boolean with = True. It
    ''' returns True at the first control that differs from its Load snapshot.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxAmount.Text.Trim <> m_initialAmount Then Return True
        If dtpReceivedDate.Value.Date <> m_initialReceivedDate Then Return True
        Dim blnElectronic As Boolean = False
        If chkboxElectronic.Checked Then
            blnElectronic = True
        Else
            blnElectronic = False
        End If
        If blnElectronic <> m_initialElectronic Then Return True

        Dim blnInKind As Boolean = False
        If chkboxInKind.Checked Then
            blnInKind = True
        Else
            blnInKind = False
        End If
        If blnInKind <> m_initialKind Then Return True

        Dim blnRadioBtn5 As Boolean = False
        If RadioButton5.Checked Then
            blnRadioBtn5 = True
        Else
            blnRadioBtn5 = False
        End If
        If blnRadioBtn5 <> m_initialRadioButton5 Then Return True

        Dim blnRadioBtn4 As Boolean = False
        If RadioButton4.Checked Then
            blnRadioBtn4 = True
        Else
            blnRadioBtn4 = False
        End If
        If blnRadioBtn4 <> m_initialRadioButton4 Then Return True

        Dim blnRadioBtn3 As Boolean = False
        If RadioButton3.Checked Then
            blnRadioBtn3 = True
        Else
            blnRadioBtn3 = False
        End If
        If blnRadioBtn3 <> m_initialRadioButton3 Then Return True

        Dim blnRadioBtn2 As Boolean = False
        If RadioButton2.Checked Then
            blnRadioBtn2 = True
        Else
            blnRadioBtn2 = False
        End If
        If blnRadioBtn2 <> m_initialRadioButton2 Then Return True

        Dim blnRadioBtn1 As Boolean = False
        If RadioButton1.Checked Then
            blnRadioBtn1 = True
        Else
            blnRadioBtn1 = False
        End If
        If blnRadioBtn1 <> m_initialRadioButton1 Then Return True

        ' Compares the date part only, so a change to the time of day alone is not a change.
        If dtpExpirationDate.Value.Date <> m_initialMExpiryDate Then Return True

        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True

        Return False
    End Function

    ''' <summary>
    ''' When there are unsaved edits the user gets three choices. Yes runs the save, which navigates
    ''' away only if validation and the insert succeed; otherwise the form stays open showing the
    ''' message. No discards the edits and closes. Cancel leaves everything as it is.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() = True Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        ' The selection is refreshed from the grid before validation, because ValidData and the
        ' record's personID both read g_peopleIDs(0).
        PopulatePeopleIds()

        If ValidData() Then
            Dim newMembershipRecord As New cMemberShip
            newMembershipRecord.receivedDate = dtpReceivedDate.Value.Date
            newMembershipRecord.recType = "Detail"
            ' A blank amount is stored as 0. Any other text must be a number, otherwise the save
            ' stops with a message.
            If TxtboxAmount.Text.Trim.Length = 0 Then
                newMembershipRecord.amount = 0
            ElseIf Not IsNumeric(TxtboxAmount.Text) Then
                lblMessage.Text = "Error - Amount must be a number"
                Exit Sub
            Else
                newMembershipRecord.amount = CDec(TxtboxAmount.Text)
            End If
            If chkboxElectronic.CheckState = CheckState.Checked Then newMembershipRecord.electronic = True
            If chkboxInKind.CheckState = CheckState.Checked Then newMembershipRecord.inKind = True
            ' The record takes the text of the checked radio button. Buttons in one group box are
            ' mutually exclusive, so at most one matches.
            For Each ctrl As Control In grpboxTypes.Controls
                If TypeOf ctrl Is RadioButton Then
                    If DirectCast(ctrl, RadioButton).Checked Then
                        newMembershipRecord.membershipType = ctrl.Text.Trim
                    End If
                End If
            Next
            ' Stores the picker's full value, time of day included, unlike the date-only value
            ' used by the duplicate check.
            newMembershipRecord.expirationDate = dtpExpirationDate.Value
            newMembershipRecord.thankYou = False
            newMembershipRecord.notes = TxtboxNotes.Text.Trim
            newMembershipRecord.personID = g_peopleIDs(0)
            Dim blnReturn As Boolean = membershipDB.InsertMembershipRecord(newMembershipRecord)
            ' When the insert fails, the method stops before the master record is refreshed and
            ' before any navigation.
            If blnReturn = False Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Runs only after a successful insert.
            cMemberShip.updateTheMasterRecord()

            ' The message is left in g_message for the form shown after backward navigation, and
            ' g_requestingForm tells that form where control came from.
            g_message = g_peopleNames(0) & " membership saved"
            g_requestingForm = Me.Name
            navigation.backwardNav()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Any failure to open the help page is shown as a plain message box instead of an error.
        Try
            Process.Start("https://help.example/ZALRINIX-User-Guide-V2/entering_and_managing_memberships_from_the_zalrinix_home_screen.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection context and opens the person form in add mode, with this form recorded
    ''' as the one to return to.
    ''' </summary>
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_objectIdentification = String.Empty
        g_peopleMode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Person"
        navigation.forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Rebuilds g_peopleIDs and g_peopleNames from the grid. Only the first selected row in grid
    ''' order is taken, so the lists hold at most one entry. The values come from the grid's first
    ''' two columns by position.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Selects every grid row whose first cell equals any ID held in g_peopleIDs, then scrolls the
    ''' first selected row into view. With an empty list nothing changes. The = comparison is on
    ''' Object values, so it is late-bound.
    ''' </summary>
    Private Sub SelectRows()
        If g_peopleIDs.Count > 0 Then
            For j As Integer = 0 To g_peopleIDs.Count - 1
                For i As Integer = 0 To DgvPeople.RowCount - 1
                    If g_peopleIDs(j) = DgvPeople.Rows(i).Cells(0).Value Then DgvPeople.Rows(i).Selected = True
                Next
            Next
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    DgvPeople.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Each edit re-filters the grid on the lastName column through the shared helper.
        CommonHelper.gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    ''' <summary>
    ''' Only row-header clicks refresh the expiry label. If the clicked row ends up selected,
    ''' g_peopleIDs is replaced with that row's ID alone and g_peopleNames is left as it was.
    ''' </summary>
    Private Sub DgvPeople_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvPeople.RowHeaderMouseClick
        lblExpirationDate.Text = String.Empty
        If DgvPeople.Rows(e.RowIndex).Selected = True Then
            g_peopleIDs.Clear()
            g_peopleIDs.Add(DgvPeople.Item(0, e.RowIndex).Value)
            setExpirationDateLabelText()
        End If
    End Sub

    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' A double-click behaves exactly like the Edit button, selection checks included.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub dtpReceivedDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpReceivedDate.ValueChanged
        ' Any change to the received date resets the expiry to one year later. This replaces the
        ' end-of-year default chosen at Load when g_rescueAcronym is "PA".
        dtpExpirationDate.Value = dtpReceivedDate.Value.AddYears(1)
    End Sub

    ''' <summary>
    ''' Raises g_formChanged once any tracked control differs from its snapshot; it never lowers it.
    ''' The radio buttons and the expiry picker are not wired to this handler.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles dtpReceivedDate.CloseUp, TxtboxNotes.TextChanged, chkboxInKind.CheckedChanged, chkboxElectronic.CheckedChanged, TxtboxAmount.TextChanged, dtpReceivedDate.CloseUp
        If CheckForFormChanges() = True Then g_formChanged = True
    End Sub

    ''' <summary>
    ''' Needs exactly one selected person. It loads that person's globals, sets view mode and opens
    ''' the history form, with this form named as the requester.
    ''' </summary>
    Private Sub BtnHistory_Click(sender As Object, e As EventArgs) Handles BtnHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_rowNumbers.Clear()
        PopulatePeopleIds()
        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
        ElseIf g_peopleIDs.Count = 1 Then
            g_artifactEntity = "Person"
            peopleDB.SetPCOGlobals()
            g_mode = "addNew"
            g_peopleMode = "view"
            g_requestingForm = "Frm1Memberships"
            g_navChoice = "Frm1History"
            navigation.forwardNav(g_navChoice)
        ElseIf g_peopleIDs.Count > 1 Then
            lblMessage.Text = "You may select only one PCO"
        End If
    End Sub

    ''' <summary>
    ''' With one person selected, the person's globals are loaded and associated records are checked
    ''' for. With none associated, OK deletes the person after confirmation. Otherwise the
    ''' delete-person screen is opened instead.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If g_peopleIDs.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
        Else
            If g_peopleIDs.Count = 1 Then
                peopleDB.SetPCOGlobals()
                commonRoutines.checkForAssociatedPeopleRecords()
                g_requestingForm = Me.Name
            ElseIf g_peopleIDs.Count > 1 Then
                lblMessage.Text = "You may select only one PCO"
                Exit Sub
            End If
            If g_associatedRecordsExist = False Then
                Select Case MessageBox.Show("Confirm Deletion of" & vbNewLine & g_firstName & " " & g_lastName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.OK
                        peopleDB.DeletePerson()
                        g_message = g_firstName & " " & g_lastName & " Deleted"
                        g_rowNumbers.Clear()
                        g_peopleIDs.Clear()
                        ' This form is closed before the people list is opened, and the cleared ID
                        ' lists stop the next form from re-selecting the deleted person.
                        Me.Close()
                        g_navChoice = "Frm1People"
                        navigation.forwardNav(g_navChoice)
                    Case Windows.Forms.DialogResult.No
                        g_message = String.Empty
                    Case Windows.Forms.DialogResult.Cancel
                        ' do nothing
                End Select
            Else
                g_message = String.Empty
                lblMessage.Text = String.Empty
                g_requestingForm = Me.Name
                g_navChoice = "Frm1DeletePerson"
                navigation.forwardNav(g_navChoice)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the grid's SelectedRows directly and requires exactly one, before PopulatePeopleIds
    ''' loads that person for the person form in edit mode.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case DgvPeople.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a PCO"
            Case 1
                PopulatePeopleIds()
                g_rowNumbers.Clear()
                peopleDB.SetPCOGlobals()
                g_peopleMode = "edit"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1Person"
                navigation.forwardNav(g_navChoice)
            Case Else
                lblMessage.Text = "Please select only one PCO"
        End Select
    End Sub
End Class
