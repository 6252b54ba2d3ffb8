' Provides a form for recording a non-attendee role at an event (volunteer, vendor, supplier,
' auction winner, prize winner or other), with a date, an optional amount and required notes. On
' load it copies shared globals into the controls, fills them from the stored record in edit mode,
' and then snapshots the control values. CheckForFormChanges compares the controls against that
' snapshot to drive the unsaved-changes prompt and the shared g_formChanged flag. Saving validates
' the input, maps radio-button captions to stored role names, and either inserts one row per
' selected person or updates the single record. It then navigates back and closes.
Imports System.Data.SQLite

Public Class Frm1EventOther
    ''' <summary>
    ''' Copied from g_requestingForm when the form loads.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The m_initial fields hold the control values captured by SetInitialValues after loading, and
    ''' are the baseline for change detection.
    ''' </summary>
    Private m_initialVolunteer As Boolean = False
    Private m_initialVendor As Boolean = False
    Private m_initialSupplier As Boolean = False
    Private m_initialAuction As Boolean = False
    Private m_initialRaffle As Boolean = False
    Private m_initialOther As Boolean = False
    Private m_initialDate As Date = Today.Date
    Private m_initialAmount As String = String.Empty
    Private m_initialNotes As String = String.Empty
    Private Sub Frm1EventOther_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Other Contributor"
            SetFormCommonCode()

            dtpDonationDate.Value = g_eventDate
            lblEventName.Text = g_eventName
            Dim labelWidth As Integer = lblEventName.Size.Width
            lblEventName.Location = New Point(lblEventName.Location.X, CInt(CInt(g_formWidth / 2) - (labelWidth / 2)))
            lblEventName.Location = New Point(lblEventName.Location.Y, 50)
            ' Starts disabled; the role CheckedChanged handlers enable it when any role other than
            ' volunteer becomes checked, including when GetInfo checks a role.
            TxtboxAmount.Enabled = False
            lblAmountExplanation.Visible = False

            ' Edit mode loads the stored record; add mode has no record yet, so deletion is
            ' disabled.
            If g_mode = "edit" Then
                GetInfo()
            ElseIf g_mode = "addNew" Then
                BtnDelete.Enabled = False
            End If

            ' Focusing Save and making it the AcceptButton lets Enter trigger a save.
            BtnSave.Focus()
            Me.AcceptButton = BtnSave
            ' Must run after GetInfo so the baseline reflects the loaded record; otherwise closing
            ' an untouched edit form would report changes.
            SetInitialValues()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1EventOther.Frm1EventOther_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Dim ico As New Icon(myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name, so "Frm1EventOther" yields
        ' "EventOther" for the caption.
        Dim lessName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName + " - " + myAppVersion + " - " + lessName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub
    ''' <summary>
    ''' Reads the single record for g_recordID and pushes its role, date, amount and notes into the
    ''' controls. Assumes the table has at least one row.
    ''' </summary>
    Private Sub GetInfo()
        Dim ds As DataSet = eventsDB.GetEventPersonnelRecord("dtEventPersonnelRecord", CInt(g_recordID))
        Dim amountNum As String
        ' Unrecognized role values leave every radio button unchecked.
        Select Case ds.Tables("dtEventPersonnelRecord").Rows(0).Item("role")
            Case "Vendor"
                rbVendor.Checked = True
            Case "Event Volunteer"
                rbVolunteer.Checked = True
            Case "Supplier"
                rbSupplier.Checked = True
            Case "Auction Winner"
                rbAuction.Checked = True
            Case "Prize Winner"
                rbRaffle.Checked = True
            Case "Other"
                rbOther.Checked = True
        End Select
        dtpDonationDate.Value = CDate(ds.Tables("dtEventPersonnelRecord").Rows(0).Item("donationDate"))
        amountNum = ""
        ' Normalizes the amount to a string without a currency sign. A null amount becomes "0", a
        ' value starting with "$" keeps its digits as stored, and any other value is formatted
        ' with two decimals and a leading space.
        If Not IsDBNull(ds.Tables("dtEventPersonnelRecord").Rows(0).Item("amount")) Then
            If ds.Tables("dtEventPersonnelRecord").Rows(0).Item("amount").ToString.StartsWith("$") Then
                amountNum = ds.Tables("dtEventPersonnelRecord").Rows(0).Item("amount").ToString.Remove(0, 1)
            Else
                amountNum = Convert.ToDecimal(ds.Tables("dtEventPersonnelRecord").Rows(0).Item("amount")).ToString(" 0.00")
            End If
        Else
            amountNum = "0"
        End If
        ' Zero shows as an empty box. Otherwise a whole amount loses ".00": 25 becomes " 25.00"
        ' and then " 25", while 12.5 stays " 12.50".
        If CDbl(amountNum) = 0 Then
            TxtboxAmount.Text = String.Empty
        Else
            TxtboxAmount.Text = CStr(IIf(Not String.IsNullOrEmpty(amountNum) AndAlso amountNum.EndsWith(".00"),
                  amountNum.Replace(".00", ""), amountNum))
        End If
        TxtboxNotes.Text = CStr(ds.Tables("dtEventPersonnelRecord").Rows(0).Item("notes"))
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Runs the checks twice. Pass 0 colors every failing label red without returning, so the user
    ''' sees all problems at once. Pass 1 stops at the first failure, sets the message and focuses
    ''' that control.
    ''' </summary>
    Private Function ValidData() As Boolean
        For i As Integer = 0 To 1
            lblAmount.ForeColor = SystemColors.ControlText
            Dim blnContributionTypeChecked = False
            For Each ctl In grpboxOtherContribution.Controls
                If TypeOf ctl Is RadioButton AndAlso DirectCast(ctl, RadioButton).Checked Then
                    blnContributionTypeChecked = True
                    Exit For
                End If
            Next
            If blnContributionTypeChecked = False Then
                grpboxOtherContribution.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must denote the donation type"
                    grpboxOtherContribution.Focus()
                    Return False
                End If
            Else
                grpboxOtherContribution.ForeColor = SystemColors.ControlText
            End If

            ' The amount is checked only for non-volunteer roles and only when not blank; a blank
            ' amount passes and is saved as 0.
            If rbVendor.Checked Or rbSupplier.Checked Or rbAuction.Checked Or rbRaffle.Checked Or rbOther.Checked Then
                If TxtboxAmount.Text.Trim.Length > 0 Then
                    If Not IsNumeric(TxtboxAmount.Text) Then
                        lblAmount.ForeColor = Color.Red
                        If i = 1 Then
                            lblMessage.Text = "Amount is not numeric"
                            TxtboxAmount.Focus()
                            Return False
                        End If
                    Else
                        lblAmount.ForeColor = SystemColors.ControlText
                    End If
                End If
            End If

            If TxtboxNotes.Text.Trim = String.Empty Then
                lblNotes.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Notes are required"
                    TxtboxNotes.Focus()
                    Return False
                End If
            Else
                lblNotes.ForeColor = SystemColors.ControlText
            End If

        Next
        Return True
    End Function
    Private Sub SetInitialValues()
        If rbVolunteer.Checked Then m_initialVolunteer = True
        If rbVendor.Checked Then m_initialVendor = True
        If rbSupplier.Checked Then m_initialSupplier = True
        If rbAuction.Checked Then m_initialAuction = True
        If rbRaffle.Checked Then m_initialRaffle = True
        If rbOther.Checked Then m_initialOther = True
        m_initialDate = dtpDonationDate.Value.Date

        m_initialAmount = TxtboxAmount.Text.Trim
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub
    ''' <summary>
    ''' Returns True when any role choice, the date (day only, time ignored), or the trimmed amount
    ''' or notes differs from the baseline. Whitespace-only edits therefore do not count as changes.
    ''' </summary>
    Private Function CheckForFormChanges()
        Dim currVolunteer As Boolean = False
        If rbVolunteer.Checked Then currVolunteer = True Else currVolunteer = False
        If currVolunteer <> m_initialVolunteer Then Return True

        Dim currVendor As Boolean = False
        If rbVendor.Checked Then currVendor = True Else currVendor = False
        If currVendor <> m_initialVendor Then Return True

        Dim currSupplier As Boolean = False
        If rbSupplier.Checked Then currSupplier = True Else currSupplier = False
        If currSupplier <> m_initialSupplier Then Return True

        Dim currAuction As Boolean = False
        If rbAuction.Checked Then currAuction = True Else currAuction = False
        If currAuction <> m_initialAuction Then Return True

        Dim currRaffle As Boolean = False
        If rbRaffle.Checked Then currRaffle = True Else currRaffle = False
        If currRaffle <> m_initialRaffle Then Return True

        Dim currOther As Boolean = False
        If rbOther.Checked Then currOther = True Else currOther = False
        If currOther <> m_initialOther Then Return True

        If dtpDonationDate.Value.Date <> m_initialDate Then Return True
        If TxtboxAmount.Text.Trim <> m_initialAmount Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True

        Return False
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Dim result As DialogResult = MessageBox.Show("Do you want to save your changes?",
                    "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            ' Yes runs the save handler, which closes the form only if validation and the database
            ' call succeed. No discards the changes and the pending message. Cancel leaves the
            ' form open.
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Dim eventPersonnel As New cEventPersonnel
            ' The checked radio button's caption becomes the role. Only two captions are renamed
            ' below; any other caption is stored unchanged, so GetInfo can restore it only if the
            ' caption is "Vendor", "Supplier", "Auction Winner" or "Other".
            For Each ctl In grpboxOtherContribution.Controls
                If TypeOf ctl Is RadioButton AndAlso DirectCast(ctl, RadioButton).Checked Then
                    eventPersonnel.role = DirectCast(ctl, RadioButton).Text
                End If
            Next
            If eventPersonnel.role = "Volunteer" Then eventPersonnel.role = "Event Volunteer"
            If eventPersonnel.role = "Raffle, Door, or Other Prize Winner" Then eventPersonnel.role = "Prize Winner"

            eventPersonnel.donationDate = dtpDonationDate.Value.Date
            ' A volunteer's amount box is cleared and disabled, so it lands here and is saved as
            ' 0.
            If TxtboxAmount.Text.Trim = String.Empty Then
                eventPersonnel.amount = 0
            Else
                eventPersonnel.amount = CDec(TxtboxAmount.Text)
            End If

            eventPersonnel.notes = CStr(IIf(Not String.IsNullOrEmpty(TxtboxNotes.Text), TxtboxNotes.Text.Trim, String.Empty))
            If g_mode = "addNew" Then
                ' Inserts an identical record for each selected person and stops at the first
                ' failure; rows already inserted are not removed here, and the form stays open.
                For i = 0 To g_peopleIDs.Count - 1
                    eventPersonnel.personID = CLng(g_peopleIDs(i))
                    eventPersonnel.eventID = g_eventID
                    Dim good = eventsDB.InsertEventPersonnel(eventPersonnel)
                    If Not good Then
                        MessageBox.Show("Error occurred during inserting other contributor", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Next
                ' The status message names only the first selected person, even when several were
                ' inserted.
                g_message = g_peopleNames(0) & " as " & eventPersonnel.role & " saved"
            Else
                ' Edit mode acts on the first entry in g_peopleIDs only and does not set eventID.
                eventPersonnel.personID = CLng(g_peopleIDs(0))
                Dim good As Boolean = eventsDB.UpdateEventAttendee(eventPersonnel)
                If Not good Then
                    MessageBox.Show("Error occurred during updating of this contributory", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
                g_message = g_peopleNames(0) & " as " & eventPersonnel.role & " modified"
            End If
            ' Navigation is done before closing so the previous form can show g_message.
            navigation.backwardNav()
            Me.Close()
        End If
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://www.help.example/User-Guide-V2/adding_and_managing_event_records.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    ''' <summary>
    ''' Choosing volunteer clears any amount already typed, so switching back to another role starts
    ''' with an empty amount.
    ''' </summary>
    Private Sub rbVolunteer_CheckedChanged(sender As Object, e As EventArgs) Handles rbVolunteer.CheckedChanged
        If rbVolunteer.Checked Then
            lblAmount.Text = "Amount"
            TxtboxAmount.Text = String.Empty
            TxtboxAmount.Enabled = False
            lblAmountExplanation.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Vendor, supplier and auction show an explanation of whether the amount is income or expense;
    ''' raffle and other hide it.
    ''' </summary>
    Private Sub rbVendor_CheckedChanged(sender As Object, e As EventArgs) Handles rbVendor.CheckedChanged
        If rbVendor.Checked Then
            lblAmount.Text = "Amount*"
            lblAmountExplanation.Text = "Amount (if any) Received From Vendor (Income to Rescue)"
            lblAmountExplanation.Visible = True
            TxtboxAmount.Enabled = True
        End If
    End Sub
    Private Sub rbSupplier_CheckedChanged(sender As Object, e As EventArgs) Handles rbSupplier.CheckedChanged
        If rbSupplier.Checked Then
            lblAmount.Text = "Amount*"
            lblAmountExplanation.Text = "Amount (if any) Paid To Supplier (Expense of Rescue)"
            lblAmountExplanation.Visible = True
            TxtboxAmount.Enabled = True
        End If
    End Sub
    Private Sub rbAuction_CheckedChanged(sender As Object, e As EventArgs) Handles rbAuction.CheckedChanged
        If rbAuction.Checked Then
            lblAmount.Text = "Amount*"
            lblAmountExplanation.Text = "Amount (if any) Received From Auction Winner (Income to Rescue)"
            lblAmountExplanation.Visible = True
            TxtboxAmount.Enabled = True
        End If
    End Sub
    Private Sub rbRaffle_CheckedChanged(sender As Object, e As EventArgs) Handles rbRaffle.CheckedChanged
        If rbRaffle.Checked Then
            lblAmount.Text = "Amount*"
            TxtboxAmount.Enabled = True
            lblAmountExplanation.Visible = False
        End If
    End Sub
    Private Sub rbOther_CheckedChanged(sender As Object, e As EventArgs) Handles rbOther.CheckedChanged
        If rbOther.Checked Then
            lblAmount.Text = "Amount*"
            TxtboxAmount.Enabled = True
            lblAmountExplanation.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sets g_formChanged to True on any difference from the baseline but never resets it, so
    ''' returning to the original values leaves the flag set. These events also fire while GetInfo
    ''' fills the controls, before the baseline is taken.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles dtpDonationDate.CloseUp, rbVolunteer.CheckedChanged,
            TxtboxAmount.TextChanged, rbVendor.CheckedChanged, rbSupplier.CheckedChanged, rbAuction.CheckedChanged,
            rbRaffle.CheckedChanged, rbOther.CheckedChanged, TxtboxNotes.TextChanged

        If CheckForFormChanges() Then g_formChanged = True
    End Sub
    ''' <summary>
    ''' Deletes the record for g_recordID after confirmation. On success it clears g_rowNumbers,
    ''' sets the message, navigates back and closes. On failure the form stays open.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim result As DialogResult = MessageBox.Show("Confirm Deletion", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Select Case result
            Case Windows.Forms.DialogResult.OK
                Dim good As Boolean = eventsDB.DeleteEventPersonnel(CInt(g_recordID))
                If Not good Then
                    MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                Else
                    g_message = g_peopleNames(0) & " event personnel record deleted"
                    g_rowNumbers.Clear()
                    navigation.backwardNav()
                    Me.Close()
                End If

            Case Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
End Class
