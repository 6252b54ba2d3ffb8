''' <summary>
''' A Windows form for adding, editing or deleting one membership detail record belonging to the
''' person in g_peopleIDs(0). On load it fills up to five radio buttons with membership types from
''' membershipDB and picks a default expiration date. In edit mode it then copies record g_recordID
''' into the controls. Last, it snapshots the control values so that close and change tracking can
''' tell whether anything was edited. Save runs ValidData, builds a cMemberShip and inserts or
''' updates it according to g_mode; save and delete both refresh the master record, set g_message,
''' navigate back and close.
''' </summary>
Public Class Frm1Membership

    Dim dsMembershipTypes As DataSet = New DataSet
    Dim dsMembershipRecords As DataSet = New DataSet
    Dim dsMembershipMasterRecord As DataSet = New DataSet
    Dim m_membershipType As String = String.Empty
    Dim dsMember As DataSet = New DataSet
    Dim m_expirationDate As Date = "1900-01-01"
    Dim m_requestingForm As String = String.Empty

    ''' <summary>
    ''' These m_initial fields hold the values shown once loading finishes, whether defaults or the
    ''' edited record. CheckForFormChanges compares the live controls against them, so they must be
    ''' filled only after every control has its starting value.
    ''' </summary>
    Dim m_initialReceivedDate As Date = Today.Date
    Dim m_initialAmount As String = String.Empty
    Dim m_initialElectronic As Boolean = False
    Dim m_initialKind As Boolean = False
    Dim m_initialMExpiryDate As Date = Today.Date
    Dim m_initialNotes As String = String.Empty

    Private Sub Frm1Membership_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- Set the error routine
        Try
            lblTitle.Text = "Membership"

            '-- Set the initial arguments from the globals

            SetFormCommonCode()
            setRadioButtonsText()

            ' The PA default is a calendar year end. From July to December it is the last day of
            ' the year after g_currentYear, and earlier in the year it is the last day of
            ' g_currentYear. Because + binds tighter than &, g_currentYear + 1 is added as a
            ' number before it is joined to the string.
            If g_rescueAcronym = "PA" Then
                If Date.Now.Month > 6 Then
                    dtpExpirationDate.Value = CType("12/31/" & g_currentYear + 1, Date)
                Else
                    dtpExpirationDate.Value = CType("12/31/" & g_currentYear, Date)
                End If
            Else
                dtpExpirationDate.Value = Today.AddYears(1)
            End If

            '-- Get values if this is a record modification
            If g_mode = "edit" Then
                GetInfo()
            Else
                BtnDelete.Enabled = False
            End If

            ' This must follow GetInfo so that an edited record's own values, not the defaults,
            ' become the baseline for change detection.
            SetInitialValues()

            BtnSave.Enabled = True
            '-- Set the accept button
            BtnSave.Focus()
            ' Setting AcceptButton makes Enter run the save handler and its validation.
            AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Membership.Frm1Membership_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width

        '-- Setting the common elements of the form
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        ' Change Icon and titles
        Dim newIcon As New Icon(myIcon)
        Me.Icon = newIcon
        ' Dropping the first four characters of the form name yields the caption suffix, so
        ' "Frm1Membership" becomes "Membership".
        Dim frmName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub setRadioButtonsText()

        ' Every radio button starts hidden, and only as many as there are membership types are
        ' shown again. With zero rows, or more than five, no Case matches and all of them stay
        ' hidden.
        For Each myControl As Control In grpboxTypes.Controls
            If TypeOf myControl Is RadioButton Then
                CType(myControl, RadioButton).Visible = False
            End If
        Next

        dsMembershipTypes = membershipDB.GetMembershipTypes("dtMembershipTypes")

        Select Case dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count

            ' Buttons are filled from RadioButton5 downward, so row 0 always goes to RadioButton5
            ' and row 4 to RadioButton1. Only when there is exactly one type is it pre-checked,
            ' since there is nothing else to choose.
            Case 1
                RadioButton5.Visible = True
                RadioButton5.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"), String)
                RadioButton5.Checked = True
            Case 2
                RadioButton5.Visible = True
                RadioButton5.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"), String)
                RadioButton4.Visible = True
                RadioButton4.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType"), String)
            Case 3
                RadioButton5.Visible = True
                RadioButton5.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"), String)
                RadioButton4.Visible = True
                RadioButton4.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType"), String)
                RadioButton3.Visible = True
                RadioButton3.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType"), String)
            Case 4
                RadioButton5.Visible = True
                RadioButton5.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"), String)
                RadioButton4.Visible = True
                RadioButton4.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType"), String)
                RadioButton3.Visible = True
                RadioButton3.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType"), String)
                RadioButton2.Visible = True
                RadioButton2.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(3).Item("membershipType"), String)
            Case 5
                RadioButton5.Visible = True
                RadioButton5.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"), String)
                RadioButton4.Visible = True
                RadioButton4.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(1).Item("membershipType"), String)
                RadioButton3.Visible = True
                RadioButton3.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(2).Item("membershipType"), String)
                RadioButton2.Visible = True
                RadioButton2.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(3).Item("membershipType"), String)
                RadioButton1.Visible = True
                RadioButton1.Text = CType(dsMembershipTypes.Tables("dtMembershipTypes").Rows(4).Item("membershipType"), String)

        End Select

    End Sub

    Private Sub GetInfo()

        ' Only row 0 of the detail record supplies the field values. The received date is set
        ' before the expiration date because changing it fires dtpReceivedDate_ValueChanged, which
        ' overwrites the expiration. Reading the stored expiration afterwards keeps it from being
        ' replaced by received date plus one year.
        dsMember = membershipDB.GetDetailRecord("dtMember", CType(g_recordID, Integer))

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0).Item("receivedDate")) Then
            dtpReceivedDate.Value = CType(dsMember.Tables("dtMember").Rows(0).Item("receivedDate"), Date)
        End If
        Dim amtString As String = ""
        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0).Item("amount")) Then
            ' A stored amount of "$25.00" loses its sign and becomes "25.00", while a numeric 25
            ' is formatted as " 25.00" with a leading space. Both then drop the trailing ".00" and
            ' show as "25" or " 25", and 25.5 stays " 25.50". The space does no harm, because both
            ' the snapshot and the change check trim the text.
            If dsMember.Tables("dtMember").Rows(0).Item("amount").ToString.StartsWith("$") Then
                amtString = dsMember.Tables("dtMember").Rows(0).Item("amount").ToString.Remove(0, 1)
            Else
                amtString = Convert.ToDecimal(dsMember.Tables("dtMember").Rows(0).Item("amount")).ToString(" 0.00")
            End If
        Else
            amtString = "0"
        End If
        TxtboxAmount.Text = CType(IIf(Not String.IsNullOrEmpty(amtString) AndAlso amtString.EndsWith(".00"), amtString.Replace(".00", ""), amtString), String)

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0).Item("expirationDate")) Then
            dtpExpirationDate.Value = CType(dsMember.Tables("dtMember").Rows(0).Item("expirationDate"), Date)
        End If

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0).Item("notes")) Then
            TxtboxNotes.Text = CType(dsMember.Tables("dtMember").Rows(0).Item("notes"), String)
        End If

        ' These flags are cast without a DBNull check, unlike the fields above, so the record is
        ' expected to carry a value for both.
        If CType(dsMember.Tables("dtMember").Rows(0).Item("electronic"), Boolean) Then
            chkboxElectronic.Checked = True
        Else
            chkboxElectronic.Checked = False
        End If

        If CType(dsMember.Tables("dtMember").Rows(0).Item("inKind"), Boolean) Then
            chkboxInKind.Checked = True
        Else
            chkboxInKind.Checked = False
        End If

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0).Item("membershipType")) Then
            m_membershipType = CType(dsMember.Tables("dtMember").Rows(0).Item("membershipType").trim, String)
            ' The outer loop walks every returned row, and for each one the first radio button
            ' whose trimmed caption equals the row's trimmed type is checked. Exit For leaves only
            ' the inner control loop.
            For i As Integer = 0 To dsMember.Tables("dtMember").Rows.Count - 1
                For Each tboxControl In grpboxTypes.Controls
                    If TypeOf tboxControl Is System.Windows.Forms.RadioButton Then
                        If tboxControl.text.trim = dsMember.Tables("dtMember").Rows(i).Item("membershipType").trim Then
                            tboxControl.checked = True
                            Exit For
                        End If
                    End If
                Next
            Next i
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key handling is passed to the shared helper together with the close and save buttons, so
        ' keyboard shortcuts for this form are decided there.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        '-- Test for valid XXXX
        '-- If valid return true Else Return false
        '-- This procedure checks both the initial record (original state of form) and then the modified record.  This is 
        '-- necessary to ensure they are not modifying a record that already exists.
        Dim cnt As Integer = 0
        Dim chosenRadioButton As String
        Dim chosenExpirationDate As Date
        Dim found As Boolean
        ' The loop makes exactly two passes, with cnt at 0 and then 1. Every test that can return
        ' False, and every message, is limited to cnt = 1, so the first pass only recolors the
        ' type group. For example, if no type is chosen, the first pass paints the group red and
        ' the second returns False with the type message.
        Do
            chosenRadioButton = String.Empty
            chosenExpirationDate = "1900-01-01"
            found = False
            For Each myControl In grpboxTypes.Controls
                If TypeOf myControl Is System.Windows.Forms.RadioButton Then
                    If CType(myControl, System.Windows.Forms.RadioButton).Checked = True Then
                        found = True
                        chosenRadioButton = CType(myControl, System.Windows.Forms.RadioButton).Text.Trim
                        Exit For
                    End If
                End If
            Next
            If Not found Then
                grpboxTypes.ForeColor = Color.Red
                For Each myControl In grpboxTypes.Controls
                    If TypeOf myControl Is System.Windows.Forms.RadioButton Then
                        CType(myControl, System.Windows.Forms.RadioButton).ForeColor = SystemColors.ControlText
                    End If
                Next
                If cnt = 1 Then
                    lblMessage.Text = "You must indicate the type of membership"
                    Return False
                End If
            Else
                grpboxTypes.ForeColor = SystemColors.ControlText
            End If

            If cnt = 1 Then
                ' This compares full DateTime values, time of day included, not just dates.
                If dtpReceivedDate.Value > dtpExpirationDate.Value Then
                    lblMessage.Text = "Error - Received date after Expiration Date"
                    Return False
                End If
            End If

            If cnt = 1 Then
                chosenExpirationDate = dtpExpirationDate.Value.Date
            End If

            '-- Check to see if the membership type and expiration date combination currently exists
            '-- (instead of a foreign key constraint in the db)
            If cnt = 1 Then
                ' A type and expiry date already stored for g_peopleIDs(0) blocks the save; in
                ' edit mode the record being edited does not count. A Nothing result is treated as
                ' no duplicate.
                Dim dsTest = membershipDB.CheckForExistingMembership("dtMembershipDetailRecords", chosenRadioButton, chosenExpirationDate, g_peopleIDs(0))
                If dsTest IsNot Nothing Then
                    ' In edit mode the filter is "ID <> " plus g_recordID, for example "ID <> 42",
                    ' so the edited row is excluded. In add mode the filter is empty and any
                    ' returned row counts as a duplicate.
                    If dsTest.Tables("dtMembershipDetailRecords").Select(IIf(g_mode = "edit", "ID <> " & g_recordID, "")).Length > 0 Then
                        If cnt = 1 Then
                            lblMessage.Text = "Membership record already exists"
                            Return False
                        End If
                    End If
                End If
            End If

            cnt += 1
        Loop Until cnt > 1

        Return True
    End Function

    Private Sub SetInitialValues()

        m_initialReceivedDate = dtpReceivedDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim
        ' These flags are only ever raised here and never cleared. That is enough because the
        ' fields start False and this method runs once, during load.
        If chkboxElectronic.Checked Then
            m_initialElectronic = True
        End If
        If chkboxInKind.Checked Then
            m_initialKind = True
        End If
        m_initialMExpiryDate = CType(dtpExpirationDate.Text.Trim, Date)
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges()

        ' Each field is compared in turn and the first difference returns True. The chosen
        ' membership type is not among the compared fields, so switching only the type reports no
        ' change.
        If TxtboxAmount.Text.Trim <> m_initialAmount Then
            Return True
        End If
        If dtpReceivedDate.Value.Date <> m_initialReceivedDate Then
            Return True
        End If
        Dim myElectronicChecked As Boolean = False
        If chkboxElectronic.Checked Then
            myElectronicChecked = True
        Else
            myElectronicChecked = False
        End If
        If myElectronicChecked <> m_initialElectronic Then
            Return True
        End If
        Dim myInKindChecked As Boolean = False
        If chkboxInKind.Checked Then
            myInKindChecked = True
        Else
            myInKindChecked = False
        End If
        If myInKindChecked <> m_initialKind Then
            Return True
        End If
        If dtpExpirationDate.Value.Date <> m_initialMExpiryDate Then
            Return True
        End If
        If TxtboxNotes.Text.Trim <> m_initialNotes Then
            Return True
        End If

        Return False
    End Function

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        If CheckForFormChanges() Then
            Dim result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Choosing Yes runs the full save handler. The form closes only if validation and the
            ' database write succeed, otherwise it stays open showing the error. Cancel leaves the
            ' form open with nothing changed.
            If result = DialogResult.Yes Then
                BtnSave_Click(sender, e)
            ElseIf result = DialogResult.No Then
                ' The message is cleared so that discarding edits leaves no status text for the
                ' next screen.
                g_message = String.Empty
                Me.Close()
            ElseIf result = DialogResult.Cancel Then
                ' Function handles the cancellation
            End If
        Else

            Me.Close()

        End If


    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        lblMessage.Text = String.Empty
        If ValidData() Then
            Dim myMembership As New cMemberShip


            '-- Store the values in the this insertion record
            myMembership.receivedDate = dtpReceivedDate.Value.Date
            myMembership.recType = "Detail"
            ' A blank amount is saved as 0. Any other text must be a number, otherwise the save
            ' stops with a message.
            If TxtboxAmount.Text.Trim.Length = 0 Then
                myMembership.amount = 0
            ElseIf Not IsNumeric(TxtboxAmount.Text) Then
                lblMessage.Text = "Error - Amount must be a number"
                Exit Sub
            Else
                myMembership.amount = CType(TxtboxAmount.Text, Decimal)
            End If
            If chkboxElectronic.CheckState = CheckState.Checked Then
                myMembership.electronic = True
            End If
            If chkboxInKind.CheckState = CheckState.Checked Then
                myMembership.inKind = True
            End If
            ' There is no Exit For here. Because the buttons share one group only one can be
            ' checked, and that button's trimmed caption becomes the stored type.
            For Each myControl As Control In grpboxTypes.Controls
                If TypeOf myControl Is System.Windows.Forms.RadioButton Then
                    If CType(myControl, System.Windows.Forms.RadioButton).Checked Then
                        myMembership.membershipType = myControl.Text.Trim
                    End If
                End If
            Next
            myMembership.expirationDate = dtpExpirationDate.Value.Date
            myMembership.thankYou = False
            myMembership.notes = TxtboxNotes.Text.Trim
            ' The record always belongs to the first entry of g_peopleIDs, the same person
            ' ValidData checks for duplicates.
            myMembership.personID = CType(g_peopleIDs(0), Long)

            ' A g_mode other than "addNew" or "edit" writes nothing, yet the code below still
            ' refreshes the master record, navigates back and closes.
            If g_mode = "addNew" Then
                Dim myReturn As Boolean = membershipDB.InsertMembershipRecord(myMembership)

                If Not myReturn Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    ' This branch runs only when myReturn is True, so the IIf always yields the
                    ' "saved" text prefixed with the first name in g_peopleNames.
                    g_message = CType(IIf(myReturn.Equals(True), g_peopleNames(0) & " Membership saved", "Membership not saved"), String)
                End If
            ElseIf g_mode = "edit" Then

                Dim myReturn As Boolean = membershipDB.UpdateMembershipRecord(myMembership, g_recordID)

                If Not myReturn Then
                    MessageBox.Show("Error occurred during record modification", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    g_message = CType(IIf(myReturn.Equals(True), g_peopleNames(0) & " Membership modified", "Membership not modified"), String)
                End If

            End If
            ' The master record is refreshed after every successful insert or update, and
            ' navigation back happens before the form closes.
            cMemberShip.updateTheMasterRecord()

            navigation.backwardNav()
            Me.Close()

        End If

    End Sub

    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Opening the help page goes through the system shell. If Process.Start throws, the user
        ' sees a short notice and the form carries on.
        Try
            System.Diagnostics.Process.Start("https://docs.vendor.example/User-Guide-V2/adding_and_managing_membership_information.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub dtpReceivedDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpReceivedDate.ValueChanged

        ' Any change of received date, whether from the user or from GetInfo, resets the
        ' expiration to exactly one year later, replacing the PA year-end default. The .NET
        ' AddYears call maps a leap day to the 28th of February in the following year.
        dtpExpirationDate.Value = dtpReceivedDate.Value.AddYears(1)


    End Sub

    Sub Control_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpReceivedDate.CloseUp, TxtboxAmount.TextChanged, TxtboxNotes.TextChanged, dtpExpirationDate.CloseUp

        '-- This subroutine traps any post-change events which 
        '-- are generally the safest way to detect a change.
        '-- It was done because the _Change event is raised each time a  
        '-- character is typed - even when an entire string is pasted into the control.
        '-- The event is not recorded if you use the following code
        '--    clipboard.settext(sSomeString)
        '--    textboxName.paste()


        If CheckForFormChanges() Then
            g_formChanged = True
        End If

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.Click
        ' Delete is reachable only in edit mode, because load disables the button otherwise. After
        ' OK it removes g_recordID, refreshes the master record, sets the status message,
        ' navigates back and closes, in the same order as a save.
        Dim result As DialogResult = MessageBox.Show("Confirm Deletion of membership", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = DialogResult.OK Then
            membershipDB.DeleteMembership(g_recordID)
            cMemberShip.updateTheMasterRecord()
            g_message = "Membership Deleted"
            navigation.backwardNav()
            Me.Close()

        Else
            Exit Sub
        End If
    End Sub

End Class
