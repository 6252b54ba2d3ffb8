' Lets the user add, edit or delete one donor record for the current event, driven by globals set
' before the form opens (g_mode, g_eventID, g_recordID, g_peopleIDs, g_peopleNames). On load, the
' form fills the sponsorship-level radio buttons from the event's levels. In edit mode it then
' loads the stored record, and only after that does it snapshot every input into the m_initial
' fields. CheckForFormChanges compares the live controls with that snapshot, which drives the
' unsaved-changes prompt on close and the g_formChanged flag. Saving runs ValidData, builds a
' cEventPersonnel object and inserts or updates it through eventsDB, then navigates back and
' closes. Deleting first detaches sponsored attendees and then removes the record.
Imports System.Data.SQLite
Public Class Frm1EventDonation
    ''' <summary>
    ''' Copied from g_requestingForm during loading and kept for the life of the form.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The m_initial fields are the baseline that SetInitialValues records once loading is
    ''' finished, and CheckForFormChanges compares the live controls with them. SetInitialValues
    ''' only ever raises the Boolean ones to True, so they depend on starting False.
    ''' </summary>
    Private m_initialMoney As Boolean = False
    Private m_initialAuction As Boolean = False
    Private m_initialRaffle As Boolean = False
    Private m_initialKind As Boolean = False
    Private m_initialDonationDate As Date = Today.Date
    Private m_initialAmount As String = String.Empty
    Private m_initialElectronic As Boolean = False
    Private m_initialAuctionRaffle As String = String.Empty
    Private m_initialNote As String = String.Empty
    Private m_initialRb1 As Boolean = False
    Private m_initialRb2 As Boolean = False
    Private m_initialRb3 As Boolean = False
    Private m_initialRb4 As Boolean = False
    Private m_initialRb5 As Boolean = False
    ''' <summary>
    ''' Sponsorship count held as a whole number; it is compared with the up-down control's Decimal
    ''' value.
    ''' </summary>
    Private m_initialSponsorship As Integer = 0
    ''' <summary>
    ''' Loading order matters: common setup, then the sponsorship levels, then the stored record in
    ''' edit mode, then the baseline snapshot. Each later step reads what the earlier one put on the
    ''' form.
    ''' </summary>
    Private Sub Frm1EventDonation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Event Donation"

            ' Must run first, because it stores g_formWidth, which the event-name placement below
            ' reads.
            SetFormCommonCode()

            'disable no of sponsorships
            lblSponsorships.Text = String.Empty
            ' Stays disabled until a sponsorship level is chosen; GetInfo or the rb1 to rb5
            ' handlers turn it back on.
            numupdNoOfSponsorships.Enabled = False

            'default to centered
            lblEventName.Text = g_eventName
            Dim eventNameLabelWidth As Integer = lblEventName.Size.Width
            lblEventName.Location = New Point(lblEventName.Location.X, CInt(CInt(g_formWidth / 2) - (eventNameLabelWidth / 2)))
            lblEventName.Location = New Point(lblEventName.Location.Y, 50)

            'get sponsorship levels
            GetTheSponsorshipLevels()

            ' Levels must already be loaded here, since GetInfo selects a level by matching the
            ' stored name against the rb1 to rb5 captions set by GetTheSponsorshipLevels.
            If g_mode = "edit" Then
                GetInfo()

            ElseIf g_mode = "addNew" Then
                ' A new record has nothing stored yet, so deletion is unavailable.
                BtnDelete.Enabled = False

            End If


            'clear button
            rbClear.Enabled = False

            'initial focus
            dtpDonationDate.Select()


            'establish intial values
            SetInitialValues()

            'save as default button
            BtnSave.Focus()
            ' Enter presses BtnSave. The baseline was taken just above, after any GetInfo load, so
            ' an untouched edit form reports no changes.
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            ' Any failure during loading is logged with its stack trace and reported, but the form
            ' stays open in whatever state was reached.
            WriteErrorLog("Error occurred:  Frm1EventDonation.Frm1EventDonation_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the setup shared by input forms. It copies the global identification, photo, message
    ''' and requesting form onto this form, registers its Name in g_inputForms, sets the icon and
    ''' caption, and lays out common controls through shared helpers.
    ''' </summary>
    Private Sub SetFormCommonCode()
        'width of form
        g_formWidth = Me.Width

        Me.lblObjectIdentification.Text = g_pcoIdentification

        'picture box and form icon
        Me.picboxPhoto.Image = g_pcoPhoto

        m_requestingForm = g_requestingForm

        'message
        lblMessage.Text = g_message

        'add to global collection
        g_inputForms.Add(Me.Name)

        'form icon
        Dim formIcon As Drawing.Icon = New Drawing.Icon(myIcon)
        Me.Icon = formIcon

        'form text
        Dim formName As String = Me.Name.Remove(0, 4)
        ' Remove(0, 4) drops the first four characters of the form Name for the caption, so a Name
        ' of Frm1EventDonation gives EventDonation. A Name shorter than four characters would
        ' throw.
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        'center the title
        CommonControlLocationOne(lblTitle, lblMessage, Me)

        'set controls
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes key presses to the shared frmKeyDown helper together with this form's close and
        ' save buttons; the remaining six button slots are Nothing.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the same checks twice. On pass 0, a failing field only has its label or group painted
    ''' red and checking goes on, so every problem gets marked. On pass 1, the first failing check
    ''' also sets lblMessage, moves focus there and returns False. Example: with no donation type
    ''' and an empty amount, pass 0 reddens both, and pass 1 stops at the donation-type message.
    ''' </summary>
    Private Function ValidData() As Boolean
        'must have button selected
        For i As Integer = 0 To 1
            ' Any checked radio button inside grpboxDonationTypes counts; the group's own
            ' ForeColor is the error marker.
            Dim oneSelected As Boolean = False
            For Each ctl As Object In grpboxDonationTypes.Controls
                If TypeOf ctl Is RadioButton Then
                    Dim rb As RadioButton = DirectCast(ctl, RadioButton)
                    If rb.Checked = True Then
                        oneSelected = True
                        Exit For
                    End If
                End If
            Next

            If oneSelected = False Then
                grpboxDonationTypes.ForeColor = Color.Red

                If i = 1 Then
                    lblMessage.Text = "You must denote the donation type"
                    grpboxDonationTypes.Focus()
                    Return False
                End If
            Else
                'a donation type is selected
                grpboxDonationTypes.ForeColor = SystemColors.ControlText

            End If


            ' A non-empty amount must pass IsNumeric. The label turns red first and returns to
            ' ControlText only when the text is numeric.
            If String.IsNullOrEmpty(TxtboxAmount.Text) = False Then
                'amount has data
                lblAmount.ForeColor = Color.Red
                If Not IsNumeric(TxtboxAmount.Text) Then

                    If i = 1 Then
                        lblMessage.Text = "Amount is not numeric"
                        TxtboxAmount.Focus()
                        Return False

                    End If
                Else
                    lblAmount.ForeColor = SystemColors.ControlText

                End If
            End If

            ' Auction and raffle donations need item text; text made only of spaces fails because
            ' of Trim.
            If rbAuctionItem.Checked = True AndAlso TxtboxAuctionRaffleItem.Text.Trim = String.Empty Then

                lblAuctionRaffle.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must enter the auction item(s)"
                    TxtboxAuctionRaffleItem.Focus()
                    Return False

                End If
            Else
                lblAuctionRaffle.ForeColor = SystemColors.ControlText

            End If

            If rbRaffleItem.Checked = True AndAlso TxtboxAuctionRaffleItem.Text.Trim = String.Empty Then
                lblAuctionRaffle.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must enter the raffle item(s)"
                    TxtboxAuctionRaffleItem.Focus()
                    Return False

                End If
            Else
                lblAuctionRaffle.ForeColor = SystemColors.ControlText

            End If


            'AMOUNT
            If TxtboxAmount.Text.Trim = String.Empty Then
                lblAmount.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "You must enter an amount"
                    TxtboxAmount.Focus()
                    Return False

                End If
            Else
                lblAmount.ForeColor = SystemColors.ControlText

            End If

        Next

        ' Reached only when pass 1 finds no failure.
        Return True

    End Function

    ''' <summary>
    ''' Records the current control values as the baseline for change detection. It runs once at the
    ''' end of loading, after GetInfo in edit mode, so the baseline is the stored record. Boolean
    ''' fields are only ever set to True here, relying on their False start values.
    ''' </summary>
    Private Sub SetInitialValues()

        'donation type
        If rbMoney.Checked Then
            m_initialMoney = True
        End If

        If rbAuctionItem.Checked Then
            m_initialAuction = True
        End If

        If rbRaffleItem.Checked Then
            m_initialRaffle = True
        End If

        If rbInKind.Checked Then
            m_initialKind = True
        End If

        'donation date
        m_initialDonationDate = dtpDonationDate.Value.Date

        'amount
        m_initialAmount = TxtboxAmount.Text.Trim

        'electronic
        If chkboxElectronic.Checked Then
            m_initialElectronic = True
        End If

        'auction raffle
        m_initialAuctionRaffle = TxtboxAuctionRaffleItem.Text.Trim

        'no of sponsorships
        m_initialSponsorship = CInt(numupdNoOfSponsorships.Value)

        'notes
        m_initialNote = TxtboxNotes.Text.Trim

        'rb1
        If rb1.Checked = True Then
            m_initialRb1 = True
        End If


        'rb2
        If rb2.Checked Then
            m_initialRb2 = True
        End If

        'rb3
        If rb3.Checked = True Then
            m_initialRb3 = True
        End If

        'rb4
        If rb4.Checked = True Then
            m_initialRb4 = True
        End If

        'rb5
        If rb5.Checked = True Then
            m_initialRb5 = True
        End If


    End Sub

    ''' <summary>
    ''' Compares each input with its m_initial value and returns True at the first difference, or
    ''' False if none differ. Text is trimmed on both sides, so added leading or trailing spaces
    ''' alone are not a change, and only the date part of the picker counts. Example: if the
    ''' baseline amount is 25, retyping 25 is no change, but 25.0 is a change, because the text is
    ''' compared rather than the value.
    ''' </summary>
    Private Function CheckForFormChanges()
        Dim currentMoney As Boolean = False
        If rbMoney.Checked = True Then
            currentMoney = True

        Else
            currentMoney = False

        End If

        If currentMoney <> m_initialMoney Then
            Return True  'change detected 
        End If

        Dim currentAuction As Boolean = False
        If rbAuctionItem.Checked = True Then
            currentAuction = True

        Else
            currentAuction = False

        End If
        If currentAuction <> m_initialAuction Then
            Return True  'change detected 
        End If

        Dim currentRaffle As Boolean = False
        If rbRaffleItem.Checked = True Then
            currentRaffle = True

        Else
            currentRaffle = False

        End If
        If currentRaffle <> m_initialRaffle Then
            Return True  'change detected 
        End If

        Dim currentKind As Boolean = False
        If rbInKind.Checked = True Then
            currentKind = True

        Else
            currentKind = False

        End If
        If currentKind <> m_initialKind Then
            Return True  'change detected 
        End If

        If dtpDonationDate.Value.Date <> m_initialDonationDate Then
            Return True  'change detected 
        End If

        If TxtboxAmount.Text.Trim <> m_initialAmount Then
            Return True  'change detected 
        End If

        Dim currentElectronic As Boolean = False
        If chkboxElectronic.Checked = True Then
            currentElectronic = True

        Else
            currentElectronic = False

        End If
        If currentElectronic <> m_initialElectronic Then
            Return True  'change detected 
        End If


        If TxtboxAuctionRaffleItem.Text.Trim <> m_initialAuctionRaffle Then
            Return True  'change detected 
        End If

        ' The Decimal control value is compared numerically with the Integer baseline, so 3 and
        ' 3.0 match.
        If numupdNoOfSponsorships.Value <> m_initialSponsorship Then
            Return True  'change detected 
        End If

        If TxtboxNotes.Text.Trim <> m_initialNote Then
            Return True  'change detected 
        End If

        Dim currentrb1 As Boolean = False
        If rb1.Checked = True Then
            currentrb1 = True

        Else
            currentrb1 = False

        End If

        If currentrb1 <> m_initialRb1 Then
            Return True  'change detected 
        End If

        Dim currentrb2 As Boolean = False
        If rb2.Checked = True Then
            currentrb2 = True

        Else
            currentrb2 = False

        End If

        If currentrb2 <> m_initialRb2 Then
            Return True  'change detected 
        End If

        Dim currentrb3 As Boolean = False
        If rb3.Checked = True Then
            currentrb3 = True

        Else
            currentrb3 = False

        End If

        If currentrb3 <> m_initialRb3 Then
            Return True  'change detected 
        End If

        Dim currentrb4 As Boolean = False
        If rb4.Checked = True Then
            currentrb4 = True

        Else
            currentrb4 = False

        End If

        If currentrb4 <> m_initialRb4 Then
            Return True  'change detected 
        End If

        Dim currentrb5 As Boolean = False
        If rb5.Checked = True Then
            currentrb5 = True

        Else
            currentrb5 = False

        End If

        If currentrb5 <> m_initialRb5 Then
            Return True  'change detected 
        End If


        'if made it here, no changes were detected
        Return False

    End Function

    ''' <summary>
    ''' Closes at once when CheckForFormChanges finds nothing; otherwise it asks whether to save
    ''' first.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Dim dr As DialogResult

        Dim changeDetected As Boolean = CheckForFormChanges()
        If changeDetected Then
            dr = MessageBox.Show("Do you want to save your changes?",
               "Are you sure?", MessageBoxButtons.YesNoCancel,
           MessageBoxIcon.Question)

            Select Case dr
                ' Yes runs the full save, which closes the form itself only on success; a
                ' validation or database failure leaves the form open.
                Case DialogResult.Yes
                    'save changes
                    BtnSave_Click(sender, e)

                ' No discards the edits: it clears g_message and closes without calling
                ' navigation.backwardNav, unlike a successful save.
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()

                ' Cancel keeps the form open with the edits intact.
                Case DialogResult.Cancel
                    Exit Sub

            End Select
        Else
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Validates, then builds a cEventPersonnel from the controls and inserts it (g_mode addNew) or
    ''' updates the record g_recordID (any other mode). IIf evaluates both arms, so the amount's
    ''' CDec always runs on the raw text; ValidData has already rejected empty or non-numeric
    ''' amounts, which keeps it from throwing. A failed insert or update shows an error and exits
    ''' without navigating or closing.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        'validate controls
        If Not ValidData() Then Exit Sub
        lblMessage.Text = String.Empty

        Dim eventPersonnelInfo As New cEventPersonnel

        ' The loop runs once per entry in g_peopleIDs, and each pass uses the first entry as the
        ' donor ID and the same control values. An empty list gives -1, so the body never runs,
        ' yet the form still navigates back and closes.
        Dim numberOfParticipants As Integer = g_peopleIDs.Count - 1
        For i As Integer = 0 To numberOfParticipants

            eventPersonnelInfo.personID = g_peopleIDs(0)  'donor is first one
            eventPersonnelInfo.eventID = g_eventID
            eventPersonnelInfo.role = "Donor"

            'donation type
            Select Case True
                ' Select Case True takes the first checked button. If none is checked,
                ' donationType is left unset, though ValidData already demands a choice.
                Case rbMoney.Checked = True
                    eventPersonnelInfo.donationType = "Money"

                Case rbAuctionItem.Checked = True
                    eventPersonnelInfo.donationType = "Auction Item"

                Case rbRaffleItem.Checked = True
                    eventPersonnelInfo.donationType = "Raffle Item"

                Case rbInKind.Checked = True
                    eventPersonnelInfo.donationType = "In Kind"

            End Select


            'donation date
            eventPersonnelInfo.donationDate = dtpDonationDate.Value.Date

            'amount
            eventPersonnelInfo.amount = CDec(IIf(Not String.IsNullOrEmpty(TxtboxAmount.Text) AndAlso IsNumeric(TxtboxAmount.Text),
                                        CDec(TxtboxAmount.Text),
                                             0))

            'electronic
            eventPersonnelInfo.electronic = IIf(chkboxElectronic.CheckState = CheckState.Checked,
                                                True,
                                                False)

            'sponsorship level
            Select Case True
                ' The stored level is the caption of the checked rb1 to rb5 button, which is the
                ' level name loaded by GetTheSponsorshipLevels. With none checked, for example
                ' after rbClear, the field is left unset.
                Case rb1.Checked = True
                    eventPersonnelInfo.sponsorshipLevel = rb1.Text

                Case rb2.Checked = True
                    eventPersonnelInfo.sponsorshipLevel = rb2.Text

                Case rb3.Checked = True
                    eventPersonnelInfo.sponsorshipLevel = rb3.Text

                Case rb4.Checked = True
                    eventPersonnelInfo.sponsorshipLevel = rb4.Text

                Case rb5.Checked = True
                    eventPersonnelInfo.sponsorshipLevel = rb5.Text

            End Select

            ' Zero when no level is chosen, since rbClear resets the control to 0.
            eventPersonnelInfo.noOfSponsorships = CInt(numupdNoOfSponsorships.Value)

            'auction raffle item
            eventPersonnelInfo.auctionRaffleItem = IIf(Not String.IsNullOrEmpty(TxtboxAuctionRaffleItem.Text),
                                        TxtboxAuctionRaffleItem.Text.Trim,
                                        String.Empty)

            'notes
            eventPersonnelInfo.notes = IIf(Not String.IsNullOrEmpty(TxtboxNotes.Text),
                                        TxtboxNotes.Text.Trim,
                                        String.Empty)

            ' Any mode other than addNew is treated as an update of g_recordID.
            If g_mode = "addNew" Then
                'insert new record
                Dim isSuccessful As Boolean = eventsDB.InsertEventPersonnel(eventPersonnelInfo)
                If Not isSuccessful Then
                    MessageBox.Show("Error occurred during inserting donation", "Error", MessageBoxButtons.OK)
                    Exit Sub

                Else
                    ' The status text left in g_message is built from the first entry in
                    ' g_peopleNames.
                    g_message = g_peopleNames(0) & " donation saved"
                End If
            Else
                'update record
                Dim isSuccessful As Boolean = eventsDB.UpdateEventDonor(eventPersonnelInfo, g_recordID)
                If Not isSuccessful Then
                    MessageBox.Show("Error occurred during updating of donation", "Error", MessageBoxButtons.OK)
                    Exit Sub

                Else
                    g_message = g_peopleNames(0) & " donation modified"
                End If

            End If
        Next

        'return
        navigation.backwardNav()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears both messages and opens the online user guide through the shell; if the launch fails,
    ''' a placeholder message is shown instead of an error.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty


        Try
            System.Diagnostics.Process.Start("https://help.eventapp.example/User-Guide-V2/adding_and_managing_event_records.htm")

        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    ''' <summary>
    ''' Loads this event's sponsorship levels and maps row 0 to rb1 through row 4 to rb5, showing
    ''' only as many buttons as there are rows; rows past the fifth are ignored. Example: three
    ''' levels show rb1 to rb3, captioned with their names, and leave rb4 and rb5 hidden. With no
    ''' levels, the whole sponsorship area, the count control and the clear option are hidden.
    ''' </summary>
    Private Sub GetTheSponsorshipLevels()
        Dim sponsorshipLevelDS As DataSet = eventsDB.GetAllRecordsSponsorshipLevelsTable("dtEventSponsorshipLevel", g_eventID)

        If sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows.Count > 0 Then
            'make invisible
            rb1.Visible = False
            rb4.Visible = False
            rb3.Visible = False
            rb2.Visible = False
            rb5.Visible = False

            Dim numberOfRows As Integer = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows.Count - 1

            For i As Integer = 0 To numberOfRows
                Select Case i
                    Case 0
                        rb1.Visible = True
                        rb1.Text = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows(i)("name")

                    Case 1
                        rb2.Visible = True
                        rb2.Text = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows(i)("name")

                    Case 2
                        rb3.Visible = True
                        rb3.Text = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows(i)("name")

                    Case 3
                        rb4.Visible = True
                        rb4.Text = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows(i)("name")

                    Case 4
                        rb5.Visible = True
                        rb5.Text = sponsorshipLevelDS.Tables("dtEventSponsorshipLevel").Rows(i)("name")

                End Select

            Next

        Else
            'no sponsorship levels recorded, remove controls
            lblSponsorsedParticipants.Visible = False
            grpboxSponsorshipLevels.Visible = False
            lblParticipants.Visible = False
            numupdNoOfSponsorships.Visible = False
            rbClear.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Fills the controls from record g_recordID in edit mode. Row 0 is read without a row-count
    ''' check, so the record must exist. Radio buttons are chosen by comparing their captions with
    ''' the stored strings, so a stored value that matches no caption leaves that group unchecked.
    ''' </summary>
    Private Sub GetInfo()
        Dim eventPersonnelDS As DataSet = eventsDB.GetEventPersonnelRecord("dtEventPersonnelRecord", g_recordID)

        'donation type
        For Each ctl As Control In grpboxDonationTypes.Controls
            If TypeOf ctl Is RadioButton Then
                Dim rb As RadioButton = DirectCast(ctl, RadioButton)
                If rb.Text = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("donationType") Then
                    rb.Checked = True
                End If
            End If
        Next

        'donation date
        dtpDonationDate.Value = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("donationDate")

        'amount
        'currency amounts are stored in the database as $44.50, remove dolar, if any
        Dim tempVar As String = ""
        ' Amounts arrive either as text with a leading $ or as a number. Example: $44.50 becomes
        ' 44.50, while 554 is formatted with the " 0.00" pattern to " 554.00", including its
        ' leading space; a null amount shows 0. Any ".00" is then removed below, so $100.00 shows
        ' as 100 and 554 as " 554".
        If Not (IsDBNull(eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("amount"))) Then
            If eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("amount").ToString.StartsWith("$") Then
                tempVar = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("amount").ToString.Remove(0, 1)

            Else
                'could be 554, format to two decimals
                tempVar = Convert.ToDecimal(eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("amount")).ToString(" 0.00")

            End If
        Else
            tempVar = "0"

        End If

        'drop trailing .00
        TxtboxAmount.Text = IIf(Not String.IsNullOrEmpty(tempVar) AndAlso
                               tempVar.EndsWith(".00"),
                               tempVar.Replace(".00", ""), tempVar)

        'electronic
        If eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("electronic") Then
            ' The electronic column is used directly as the If condition.
            chkboxElectronic.Checked = True
        Else
            chkboxElectronic.Checked = False
        End If

        'sponsorship level
        For Each ctl As Control In grpboxSponsorshipLevels.Controls
            If TypeOf ctl Is RadioButton Then
                Dim rb As RadioButton = DirectCast(ctl, RadioButton)
                If rb.Text = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("sponsorshipLevel") Then
                    ' Checking the button here also fires its CheckedChanged handler, which
                    ' enables the count control in the same way.
                    rb.Checked = True

                    'enable no of sponsorships
                    numupdNoOfSponsorships.Enabled = True
                End If
            End If
        Next

        'no of sponsorships
        numupdNoOfSponsorships.Value = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("noOfSponsorships")

        'auction raffle item
        If IsDBNull(eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("auctionRaffleItem")) Then
            'do nothing

        Else
            ' A null item leaves the box empty instead of assigning DBNull.
            TxtboxAuctionRaffleItem.Text = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("auctionRaffleItem")

        End If

        'note
        TxtboxNotes.Text = eventPersonnelDS.Tables("dtEventPersonnelRecord").Rows(0)("notes")

        'get the participants for this sponsor
        Dim participantString As String = String.Empty
        ' Sponsored participants are looked up by donor (the first of g_peopleIDs), record and
        ' event, then listed one name per line in lblSponsorships. With none found, the label is
        ' set to an empty string.
        Dim participantDS As DataSet = eventsDB.GetSponsoredParticipants("dtEventSponsoredParticipants", CInt(g_peopleIDs(0)), g_recordID, CInt(g_eventID))

        If participantDS.Tables("dtEventSponsoredParticipants").Rows.Count > 0 Then
            Dim numberOfRows As Integer = participantDS.Tables("dtEventSponsoredParticipants").Rows.Count - 1

            For i As Integer = 0 To numberOfRows
                Dim firstName As String = participantDS.Tables("dtEventSponsoredParticipants").Rows(i)("firstName")
                Dim lastName As String = participantDS.Tables("dtEventSponsoredParticipants").Rows(i)("lastName")
                Dim participant As String = firstName & " " & lastName
                participantString += participant & vbNewLine
            Next


        End If

        lblSponsorships.Text = participantString


    End Sub

    ''' <summary>
    ''' Turns off every input; enableControls reverses this but re-applies the dependencies between
    ''' inputs.
    ''' </summary>
    Private Sub disableControls()
        grpboxDonationTypes.Enabled = False
        dtpDonationDate.Enabled = False
        TxtboxAmount.Enabled = False
        chkboxElectronic.Enabled = False
        grpboxSponsorshipLevels.Enabled = False
        numupdNoOfSponsorships.Enabled = False
        TxtboxAuctionRaffleItem.Enabled = False
        TxtboxNotes.Enabled = False

    End Sub

    ''' <summary>
    ''' Re-enables the inputs while keeping their dependencies: the electronic box only for Money,
    ''' the count and clear option only once a level is checked, and the item box only for auction
    ''' or raffle donations.
    ''' </summary>
    Private Sub enableControls()

        grpboxDonationTypes.Enabled = True
        dtpDonationDate.Enabled = True
        TxtboxAmount.Enabled = True

        If rbMoney.Checked Then
            chkboxElectronic.Enabled = True
        Else
            chkboxElectronic.Enabled = False
        End If

        grpboxSponsorshipLevels.Enabled = True

        ' Stops at the first checked level; with none checked, the count control and clear option
        ' keep their previous state.
        For Each ctl As Object In grpboxSponsorshipLevels.Controls

            If TypeOf ctl Is RadioButton Then
                If DirectCast(ctl, RadioButton).Checked Then
                    numupdNoOfSponsorships.Enabled = True
                    rbClear.Enabled = True
                    Exit For
                End If
            End If
        Next


        If rbAuctionItem.Checked Or rbRaffleItem.Checked Then
            TxtboxAuctionRaffleItem.Enabled = True
        Else
            TxtboxAuctionRaffleItem.Enabled = False

        End If

        TxtboxNotes.Enabled = True

    End Sub

    ''' <summary>
    ''' Acts as the no-level choice: it unchecks rb1 to rb5 one by one, zeroes the count and
    ''' disables it. It reacts only to becoming checked, since CheckedChanged also fires when it is
    ''' unchecked.
    ''' </summary>
    Private Sub rbClear_CheckedChanged(sender As Object, e As EventArgs) Handles rbClear.CheckedChanged
        If Not rbClear.Checked Then Exit Sub
        rb1.Checked = False
        rb2.Checked = False
        rb3.Checked = False
        rb4.Checked = False
        rb5.Checked = False
        numupdNoOfSponsorships.Value = 0
        numupdNoOfSponsorships.Enabled = False

    End Sub

    ''' <summary>
    ''' Choosing a level enables the count and the clear option and unchecks rbClear; the rb2 to rb5
    ''' handlers repeat this exactly.
    ''' </summary>
    Private Sub rb1_CheckedChanged(sender As Object, e As EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked Then
            numupdNoOfSponsorships.Enabled = True
            rbClear.Enabled = True
            rbClear.Checked = False

        End If

    End Sub

    Private Sub rb2_CheckedChanged(sender As Object, e As EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked Then
            numupdNoOfSponsorships.Enabled = True
            rbClear.Enabled = True
            rbClear.Checked = False

        End If

    End Sub

    Private Sub rb3_CheckedChanged(sender As Object, e As EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked Then
            numupdNoOfSponsorships.Enabled = True
            rbClear.Enabled = True
            rbClear.Checked = False

        End If

    End Sub

    Private Sub rb4_CheckedChanged(sender As Object, e As EventArgs) Handles rb4.CheckedChanged
        If rb4.Checked Then
            numupdNoOfSponsorships.Enabled = True
            rbClear.Enabled = True
            rbClear.Checked = False
        End If

    End Sub

    Private Sub rb5_CheckedChanged(sender As Object, e As EventArgs) Handles rb5.CheckedChanged
        If rb5.Checked Then
            numupdNoOfSponsorships.Enabled = True
            rbClear.Enabled = True
            rbClear.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Money donations carry no item, so the item text is cleared and the box disabled; leaving
    ''' Money re-enables the box.
    ''' </summary>
    Private Sub rbMoney_CheckedChanged(sender As Object, e As EventArgs) Handles rbMoney.CheckedChanged
        If rbMoney.Checked Then
            TxtboxAuctionRaffleItem.Enabled = False
            TxtboxAuctionRaffleItem.Text = String.Empty
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)"

        Else
            TxtboxAuctionRaffleItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The asterisk marks the item as required, matching the ValidData checks for auction and
    ''' raffle donations.
    ''' </summary>
    Private Sub rbAuctionItem_CheckedChanged(sender As Object, e As EventArgs) Handles rbAuctionItem.CheckedChanged
        If rbAuctionItem.Checked Then
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)*"

        Else
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)"
        End If

    End Sub

    Private Sub rbRaffleItem_CheckedChanged(sender As Object, e As EventArgs) Handles rbRaffleItem.CheckedChanged
        If rbRaffleItem.Checked Then
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)*"

        Else
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)"
        End If
    End Sub

    ''' <summary>
    ''' In Kind disables the item box but, unlike Money, keeps any text already typed, and that text
    ''' is still saved.
    ''' </summary>
    Private Sub rbInKind_CheckedChanged(sender As Object, e As EventArgs) Handles rbInKind.CheckedChanged
        If rbInKind.Checked Then
            lblAuctionRaffle.Text = "Auction or Raffle Item(s)"
            TxtboxAuctionRaffleItem.Enabled = False
        Else
            TxtboxAuctionRaffleItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the editable inputs. It only ever sets g_formChanged to True and never
    ''' clears it, so reverting an edit leaves the flag raised. The date picker reports only through
    ''' CloseUp, so a date typed without opening the calendar is not seen here.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxAuctionRaffleItem.TextChanged, TxtboxAmount.TextChanged,
    TxtboxNotes.TextChanged, chkboxElectronic.CheckedChanged, numupdNoOfSponsorships.ValueChanged,
    rbMoney.CheckedChanged, rbRaffleItem.CheckedChanged, rbInKind.CheckedChanged, rbAuctionItem.CheckedChanged,
    dtpDonationDate.CloseUp

        Dim changeDetected As Boolean = CheckForFormChanges()
        If changeDetected Then
            g_formChanged = True
        End If

    End Sub


    ''' <summary>
    ''' Deletes the record after an OK/Cancel confirmation. Sponsored attendees are detached from
    ''' this donor first, and if that fails nothing is deleted. On success, the status message is
    ''' set, g_rowNumbers is cleared, and the form navigates back and closes.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click


        Dim dr As DialogResult
        ' show the dialog box, passing the message, title, and the message box buttons and icon
        dr = MessageBox.Show("Confirm Deletion of this donation",
     "Are you sure?", MessageBoxButtons.OKCancel,
       MessageBoxIcon.Question)
        ' if the dr = DialogResult.OK
        Select Case dr
            Case DialogResult.OK
                Dim success As Boolean = eventsDB.DisconnectSponsoredAttendeeFromDeletedSponsor(CInt(g_peopleIDs(0)), CInt(g_recordID), CInt(g_eventID))
                If Not success Then
                    MessageBox.Show("Error occurred on disconnecting from deleted sponsor", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If


                success = eventsDB.DeleteEventPersonnel(CInt(g_recordID))
                If Not success Then
                    MessageBox.Show("Error occurred on delete record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    g_message = g_peopleNames(0) & " donation deleted"
                    g_rowNumbers.Clear() 'reset
                    navigation.backwardNav()
                    Me.Close()

                End If
            Case DialogResult.No
                g_message = String.Empty
                navigation.backwardNav()
                Me.Close()

            Case DialogResult.Cancel
                Exit Sub

        End Select


    End Sub
End Class
