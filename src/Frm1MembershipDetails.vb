''' <summary>
''' Shows one membership record, picked by g_recordID, for editing, and lets the user save or delete
''' it. On load the steps run in a fixed order. Shared globals are copied into the header, the type
''' radio buttons are labelled from the membership types table, and the record is read into the
''' controls. Last, the loaded values are stored so CheckForFormChanges can tell whether anything
''' was edited. That order matters: GetInfo can only check a radio button whose text was already
''' set, and the stored values must come from the loaded record. Save and delete both report back
''' through g_message, call cMemberShip.updateTheMasterRecord and backwardNav, and then close the
''' form.
''' </summary>
Public Class Frm1MembershipDetails
    ''' <summary>
    ''' Holds the single member detail row that GetInfo reads, always at row 0.
    ''' </summary>
    Private dsMember As New DataSet
    Private dsDetailRecords As New DataSet
    Private dsMembershipTypes As New DataSet
    ''' <summary>
    ''' Trimmed membership type of the loaded record, set only in GetInfo.
    ''' </summary>
    Private m_membershipType As String = String.Empty
    Private m_whereFrom As String = String.Empty
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' These m_initial fields are filled once by SetInitialValues and compared field by field in
    ''' CheckForFormChanges.
    ''' </summary>
    Private m_initialReceivedDate As Date = Today.Date
    Private m_initialAmount As String = String.Empty
    Private m_initialElectronic As Boolean = False
    Private m_initialKind As Boolean = False
    Private m_initialExpireDate As Date = Today.Date
    Private m_initialNotes As String = String.Empty

    ''' <summary>
    ''' Any exception from the setup steps is logged with its stack trace and shown as a general
    ''' loading error, so the form can open partly filled.
    ''' </summary>
    Private Sub Frm1MembershipDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Membership Details"
            SetFormCommonCode()
            populateRadioButtons()
            GetInfo()
            SetInitialValues()
            dtpReceivedDate.Select()
            BtnSave.Focus()
            ' Pressing Enter anywhere on the form runs BtnSave_Click.
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1MembershipDetails.Frm1MembershipDetails_Load: " _
                          & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
        Exit Sub
    End Sub

    Private Sub SetFormCommonCode()

        ' Copies shared global values into this form and records it in g_inputForms.
        g_formWidth = Me.Width

        ' apply the selected object name to the label
        lblObjectIdentification.Text = g_pcoIdentification

        ' show the image
        picboxPhoto.Image = g_pcoPhoto

        ' save where we came from
        m_requestingForm = g_requestingForm

        ' show message
        lblMessage.Text = g_message

        ' add form to the list of active forms
        g_inputForms.Add(Me.Name)

        ' assign our icon to this form
        Dim TA As New Icon(myIcon)
        Me.Icon = TA

        Dim strProgramName As String
        ' Drops the first four characters of the form name, so "Frm1MembershipDetails" becomes
        ' "MembershipDetails" in the title bar.
        strProgramName = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & strProgramName

        CommonControlLocationOne(lblTitle, Me.lblMessage, Me)

        Call setControlsOne(Me)

    End Sub
    ''' <summary>
    ''' Fills up to five radio buttons from the membership types table, starting at RadioButton5 for
    ''' row 0 and moving down to RadioButton1 for row 4.
    ''' </summary>
    Private Sub populateRadioButtons()

        ' clear the radio buttons
        For Each ctl As Control In grpboxTypes.Controls
            ' Every radio button is hidden first, so buttons beyond the row count stay hidden.
            If TypeOf (ctl) Is RadioButton Then
                DirectCast(ctl, RadioButton).Visible = False
            End If
        Next

        dsMembershipTypes = GetMembershipTypes("dtMembershipTypes")
        ' Only counts 1 to 5 have a case, so a table with 0 rows or more than 5 leaves all buttons
        ' hidden. Only the one-row case preselects a button.
        Select Case dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count
            Case 1
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0)("membershipType")
                RadioButton5.Checked = True
            Case 2
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0)("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1)("membershipType")
            Case 3
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0)("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1)("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2)("membershipType")
            Case 4
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0)("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1)("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2)("membershipType")
                RadioButton2.Visible = True
                RadioButton2.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(3)("membershipType")
            Case 5
                RadioButton5.Visible = True
                RadioButton5.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(0)("membershipType")
                RadioButton4.Visible = True
                RadioButton4.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(1)("membershipType")
                RadioButton3.Visible = True
                RadioButton3.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(2)("membershipType")
                RadioButton2.Visible = True
                RadioButton2.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(3)("membershipType")
                RadioButton1.Visible = True
                RadioButton1.Text = dsMembershipTypes.Tables("dtMembershipTypes").Rows(4)("membershipType")
        End Select
    End Sub
    ''' <summary>
    ''' Copies the member row into the controls. Null dates and notes leave the control's current
    ''' value in place.
    ''' </summary>
    Private Sub GetInfo()
        Dim strAmount As String

        ' get the data from the database
        dsMember = GetDetailRecord("dtMember", CInt(g_recordID))
        ' populate stuff

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0)("receivedDate")) Then
            dtpReceivedDate.Value = dsMember.Tables("dtMember").Rows(0)("receivedDate")
        End If

        strAmount = ""
        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0)("amount")) Then
            ' Amounts stored as text with a leading "$" lose that first character, so "$25.00"
            ' becomes "25.00".
            If dsMember.Tables("dtMember").Rows(0)("amount").ToString.StartsWith("$") Then
                strAmount = dsMember.Tables("dtMember").Rows(0)("amount").ToString.Remove(0, 1)
            Else
                ' Other amounts are formatted with the " 0.00" pattern, which keeps the leading
                ' space, so 25 becomes " 25.00".
                strAmount = Convert.ToDecimal(dsMember.Tables("dtMember").Rows(0)("amount")).ToString(" 0.00")
            End If
        Else
            strAmount = "0"
        End If

        ' A trailing ".00" is removed for display, so "25.00" shows as "25", while "25.50" is kept
        ' as it is.
        TxtboxAmount.Text = IIf(Not String.IsNullOrEmpty(strAmount) AndAlso strAmount.EndsWith(".00"), strAmount.Replace(".00", ""), strAmount)

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0)("expirationDate")) Then
            dtpExpirationDate.Value = dsMember.Tables("dtMember").Rows(0)("expirationDate")
        End If

        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0)("notes")) Then
            TxtboxNotes.Text = dsMember.Tables("dtMember").Rows(0)("notes")
        End If

        ' electronic renewal
        If dsMember.Tables("dtMember").Rows(0)("electronic") Then
            chkboxElectronic.Checked = True
        Else
            chkboxElectronic.Checked = False
        End If

        ' in kind vehicle donation
        If dsMember.Tables("dtMember").Rows(0)("inKind") Then
            chkboxInKind.Checked = True
        Else
            chkboxInKind.Checked = False
        End If

        ' the membership type
        If Not IsDBNull(dsMember.Tables("dtMember").Rows(0)("membershipType")) Then
            m_membershipType = dsMember.Tables("dtMember").Rows(0)("membershipType").trim
            ' Each row's type is compared with the trimmed text of each radio button. Exit For
            ' leaves only the inner loop, after the first match for that row.
            For availWalk As Integer = 0 To dsMember.Tables("dtMember").Rows.Count - 1
                For Each control In grpboxTypes.Controls
                    If TypeOf control Is RadioButton Then
                        If control.text.trim = dsMember.Tables("dtMember").Rows(availWalk)("membershipType").trim Then
                            control.checked = True
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

        Exit Sub
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Key handling is passed to the shared handler with only the close and save buttons. The
        ' other button slots are passed as Nothing.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        ' BtnClose, btnSave, btnHelp, btnPrev, btnNext, btnAdd, btnUpdate, btnDelete
        Exit Sub
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which is reported in lblMessage:
    ''' a type must be chosen, the dates must be in order, and the amount must be numeric.
    ''' </summary>
    Private Function ValidData() As Boolean
        ValidData = False
        Dim isAChoiceMade As Boolean = False

        ' so at least one button is selected
        For Each control In grpboxTypes.Controls
            If TypeOf control Is RadioButton Then
                If control.checked = True Then
                    isAChoiceMade = True
                    Exit For
                End If
            End If
        Next

        If isAChoiceMade = False Then
            lblMessage.Text = "You must indicate the type of membership"
            Exit Function
        End If

        ' Compares the full picker values, including the time part, not just the dates.
        If dtpReceivedDate.Value > dtpExpirationDate.Value Then
            lblMessage.Text = "Error - Received date after Expiration Date"
            Exit Function
        End If

        ' A blank amount passes this check and is saved as 0 by BtnSave_Click.
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Error - Amount must be a number"
            Exit Function
        End If

        ' if we get to here we have passed all the valid data tests
        ValidData = True
        Exit Function
    End Function
    ''' <summary>
    ''' Must run after GetInfo so the stored values match what was loaded. Dates keep only the day
    ''' part, and text is trimmed, the same way CheckForFormChanges reads them.
    ''' </summary>
    Private Sub SetInitialValues()
        m_initialReceivedDate = dtpReceivedDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim

        ' The flags start False, so only a checked box needs to change its stored value here.
        If chkboxElectronic.Checked = True Then
            m_initialElectronic = True
        End If

        If chkboxInKind.Checked = True Then
            m_initialKind = True
        End If

        m_initialExpireDate = dtpExpirationDate.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub
    ''' <summary>
    ''' Returns True at the first field that differs from its stored value. Whitespace-only text
    ''' edits and time-only date changes count as no change.
    ''' </summary>
    Private Function CheckForFormChanges()
        If dtpReceivedDate.Value.Date <> m_initialReceivedDate Then
            Return True
        End If
        If TxtboxAmount.Text.Trim <> m_initialAmount Then
            Return True
        End If
        Dim ElectronicCheckChanged As Boolean
        ElectronicCheckChanged = False
        If chkboxElectronic.Checked = True Then
            ElectronicCheckChanged = True
        Else
            ElectronicCheckChanged = False
        End If
        If ElectronicCheckChanged <> m_initialElectronic Then
            Return True
        End If
        Dim KindCheckChanged As Boolean
        KindCheckChanged = False
        If chkboxInKind.Checked = True Then
            KindCheckChanged = True
        Else
            KindCheckChanged = False
        End If
        If KindCheckChanged <> m_initialKind Then
            Return True
        End If
        If dtpExpirationDate.Value.Date <> m_initialExpireDate Then
            Return True
        End If
        If TxtboxNotes.Text.Trim <> m_initialNotes Then
            Return True
        End If

        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' if a change has been made give them a chance to save or not
        If CheckForFormChanges() Then
            Dim result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            Select Case result

                Case DialogResult.Yes
                    ' Runs the save path. The form closes only if validation and the update both
                    ' succeed, otherwise it stays open with the message shown.
                    BtnSave_Click(sender, e)

                Case DialogResult.No
                    ' reset any messages
                    g_message = String.Empty
                    ' Discarding changes also clears g_message, so the previous form shows no
                    ' leftover message.
                    Me.Close()

                Case DialogResult.Cancel

            End Select
        Else
            ' just close
            Me.Close()
            For Each ofm In My.Application.OpenForms

            Next
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds a cMemberShip from the controls only when ValidData passes, then writes it for
    ''' g_recordID.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim reply As Boolean
        Dim newMembership As cMemberShip

        ' clear message label
        lblMessage.Text = String.Empty

        If ValidData() Then
            ' add a new membership object with the information
            newMembership = New cMemberShip

            newMembership.receivedDate = dtpReceivedDate.Value.Date
            If TxtboxAmount.Text.Trim.Length = 0 Then
                newMembership.amount = 0
            Else
                ' ValidData has already confirmed the text is numeric, so CDec receives a number
                ' string.
                newMembership.amount = CDec(TxtboxAmount.Text)
            End If

            ' The electronic and inKind properties are set only when their boxes are checked.
            If chkboxElectronic.CheckState = CheckState.Checked Then
                newMembership.electronic = True
            End If

            If chkboxInKind.CheckState = CheckState.Checked Then
                newMembership.inKind = True
            End If

            ' membership type
            For Each control In grpboxTypes.Controls
                If TypeOf control Is RadioButton Then
                    If control.checked Then
                        newMembership.membershipType = control.text.trim
                        Exit For
                    End If
                End If
            Next

            newMembership.expirationDate = dtpExpirationDate.Value.Date
            newMembership.notes = TxtboxNotes.Text.Trim


            ' update the database
            reply = UpdateMembershipRecord(newMembership, g_recordID)
            If reply = False Then
                MessageBox.Show("Error occurred during record modification", "Error", MessageBoxButtons.OK)
            Else
                ' After a successful update the master record is refreshed, the result message is
                ' left for the next form, and navigation goes back before this form closes.
                cMemberShip.updateTheMasterRecord()
                g_message = "Membership updated"
                backwardNav()
                Me.Close()
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Clears both the label and the global message before opening the help page.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' clear message labels and globals
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' open the user guide page
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/adding_and_managing_membership_information.htm")

        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
        Exit Sub
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim reply As Boolean
        ' OK deletes the record. Cancel leaves the form as it is.
        Dim result = MessageBox.Show("Confirm Deletion of this membership", "Are you sure?",
                                         MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Select Case result
            Case DialogResult.OK
                reply = DeleteMembership(g_recordID)

                If reply = False Then
                    MessageBox.Show("Problem occurred with deleting record, nothing deleted")
                Else
                    ' Update the membership master record
                    cMemberShip.updateTheMasterRecord()
                    g_message = "Membership deleted"
                    ' The deleted record is gone, so the current record ID is reset to 0 and the
                    ' stored row numbers are cleared before going back.
                    g_recordID = 0
                    g_rowNumbers.Clear()
                    backwardNav()
                    Me.Close()
                End If
            Case DialogResult.No
                g_message = String.Empty
                backwardNav()
                Me.Close()
            Case DialogResult.Cancel
        End Select
        Exit Sub
    End Sub

End Class
