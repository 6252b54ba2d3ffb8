Public Class Frm1Volunteer
    ''' <summary>
    ''' Holds the volunteer row for the person in g_peopleIDs(0); both the load code and GetInfo
    ''' fill it from volunteerDB.GetVolunteer.
    ''' </summary>
    Dim dsVolunteer As New DataSet
    ''' <summary>
    ''' Result of the most recent database call in BtnSave_Click; each False result shows a message
    ''' and ends the save before any later step runs.
    ''' </summary>
    Dim blnResult As Boolean = True
    ''' <summary>
    ''' Copied from g_requestingForm in SetFormCommonCode, so that call must run before the Select
    ''' Case in the load handler reads it.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    Dim dsAnimalTypes As New DataSet
    ''' <summary>
    ''' This field and the ones below form the baseline that SetInitialValues records after loading
    ''' and that CheckForFormChanges compares the controls against.
    ''' </summary>
    Dim m_initialActive As Boolean = False
    Dim m_initialInActive As Boolean = False
    Dim m_initialDateActive As Date = Today.Date
    Dim m_initialDateInActive As Date = Today.Date
    Dim m_initialNotes As String = String.Empty
    ''' <summary>
    ''' Declared with upper bound 40, so it has 41 flags; flag i stands for checklist item i, in the
    ''' order fillInterestsBlock added the items.
    ''' </summary>
    Dim m_initialVolunteerInterestsArray(40) As Boolean

    ''' <summary>
    ''' The order matters here: common setup first, then the interest list, then the add or edit
    ''' decision that loads values, and finally the baseline snapshot.
    ''' </summary>
    Private Sub Frm1Volunteer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            lblTitle.Text = "Volunteer"
            ' Must come first because it sets m_requestingForm, which the Select Case below
            ' depends on.
            Me.SetFormCommonCode()
            BtnSave.Enabled = False
            ' The checklist has to be filled before GetInfo, because GetInfo ticks interests by
            ' matching their text against items already in the list.
            Call Me.fillInterestsBlock()

            'fill in area becomes applicable when Frm1People or Frm1Volunteers
            Select Case m_requestingForm
                Case "Frm1People"
                    ' When opened from the people form, the mode is chosen by whether this person
                    ' already has a volunteer row.
                    dsVolunteer = volunteerDB.GetVolunteer("dtVolunteer", g_peopleIDs(0))
                    Dim iNumberOfRows As Integer = dsVolunteer.Tables("dtVolunteer").Rows.Count
                    Select Case iNumberOfRows
                        ' With no row, the form adds a new volunteer who starts as active, and the
                        ' inactive choice is disabled.
                        Case 0
                            g_mode = "addNew"
                            rbActive.Checked = True
                            dtpDateInactive.Enabled = False
                            rbInactive.Enabled = False
                            BtnSave.Enabled = True
                            BtnSave.Select()
                            BtnSave.Focus()
                            AcceptButton = BtnSave
                        ' With one or more rows, the form edits the existing record, and Close
                        ' becomes the Enter key default instead of Save.
                        Case Is > 0
                            g_mode = "edit"
                            Call GetInfo()
                            BtnSave.Enabled = True
                            BtnClose.Select()
                            BtnClose.Focus()
                            AcceptButton = BtnClose
                    End Select
                ' From these forms the caller is expected to have set g_mode to "edit"; any other
                ' mode only shows a message, and loading continues with the default values.
                Case "Frm1Volunteers", "Frm1History"
                    Select Case g_mode
                        Case "edit"
                            Call GetInfo()
                            BtnSave.Enabled = True
                            BtnSave.Select()
                            BtnSave.Focus()
                            AcceptButton = BtnSave
                        Case Else
                            MessageBox.Show("Error has occurred; contact ZALRINIX")
                    End Select
            End Select
            dtpDateActive.MaxDate = Today.Date 'Date cannot be future
            dtpDateInactive.MaxDate = Today.Date 'Date cannot be future
            ' Taken last so the snapshot holds the loaded values, and only later edits by the user
            ' count as changes.
            Call Me.SetInitialValues()
        Catch ex As Exception
            ' Any failure during loading is logged with its message and stack trace, and the user
            ' sees a generic message; the form stays open.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Volunteer.Frm1Volunteer_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Copies shared global state (identification, photo, message, requesting form) into this form
    ''' and adds the form's name to g_inputForms.
    ''' </summary>
    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)
        Dim FormIcon As New Icon(My.Resources.myIcon)
        Me.Icon = FormIcon
        ' Drops the first four characters of the form name, so "Frm1Volunteer" gives "Volunteer"
        ' for the window title.
        Dim title As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + title

        'common control locations
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    ''' <summary>
    ''' Loads the controls from the volunteer row and its interests; it acts only when exactly one
    ''' row comes back, otherwise it leaves the controls as they are.
    ''' </summary>
    Private Sub GetInfo()

        'retrieve records from tblVolunteer and tblInterests
        dsVolunteer = volunteerDB.GetVolunteer("dtVolunteer", g_peopleIDs(0))

        If dsVolunteer.Tables("dtVolunteer").Rows.Count = 1 Then
            TxtboxNotes.Text = dsVolunteer.Tables("dtVolunteer").Rows(0).Item("notes")
            Dim dsVolunteerInterests As DataSet = volunteerDB.GetVolunteerInterests("dtVolunteerInterests", g_peopleIDs(0))
            Dim strVolunteerInterest As String
            ' For each stored interest, it checks the first checklist item with equal text; a
            ' stored interest with no matching item is skipped.
            For j As Integer = 0 To dsVolunteerInterests.Tables("dtVolunteerInterests").Rows.Count - 1
                strVolunteerInterest = dsVolunteerInterests.Tables("dtVolunteerInterests").Rows(j).Item("interest")
                For i As Integer = 0 To chklstboxSpecialInterests.Items.Count - 1
                    If chklstboxSpecialInterests.Items.Item(i) = strVolunteerInterest Then
                        chklstboxSpecialInterests.SetItemCheckState(i, CheckState.Checked)
                        Exit For
                    End If
                Next
            Next
            ' Setting either radio button raises its CheckedChanged handlers, which enable or
            ' disable the date pickers to match.
            If dsVolunteer.Tables("dtVolunteer").Rows(0).Item("active") = True Then
                rbActive.Checked = True
            Else
                rbInactive.Checked = True
            End If
            dtpDateActive.Value = dsVolunteer.Tables("dtVolunteer").Rows(0).Item("dateActive")
            'handle dates with 1900-01-01
            If dsVolunteer.Tables("dtVolunteer").Rows(0).Item("dateInactive") = "1900-01-01" Then
                dtpDateInactive.Format = DateTimePickerFormat.Custom
                dtpDateInactive.CustomFormat = " "
            Else
                dtpDateInactive.Value = dsVolunteer.Tables("dtVolunteer").Rows(0).Item("dateInactive")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds one checklist item per activity row, in row order; nothing is added when the dataset is
    ''' Nothing or the table is empty.
    ''' </summary>
    Private Sub fillInterestsBlock()

        'this is a generic routine that facilitates form design
        'Basic functionality is that it loads a listbox, combobox, checkedlistbox
        'from a table.  Must customize as applicable.
        Dim dsVolunteerActivities As DataSet = volunteerDB.GetVolunteerActivities("dtVolunteerActivities")
        If Not dsVolunteerActivities Is Nothing Then
            If dsVolunteerActivities.Tables("dtVolunteerActivities").Rows.Count > 0 Then
                For i As Integer = 0 To dsVolunteerActivities.Tables("dtVolunteerActivities").Rows.Count - 1
                    chklstboxSpecialInterests.Items.Add(dsVolunteerActivities.Tables("dtVolunteerActivities").Rows(i).Item("interest"))
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' The only rule: an inactive volunteer's inactive date may not be earlier than the active
    ''' date, and equal dates pass. On failure it shows a message in the label and moves focus to
    ''' the inactive picker.
    ''' </summary>
    Private Function ValidData() As Boolean

        If rbInactive.Checked AndAlso dtpDateInactive.Value < dtpDateActive.Value Then
            lblMessage.Text = "Date inactive cannot be prior to date active"
            dtpDateInactive.Focus()
            ValidData = False
        Else
            ValidData = True
        End If

    End Function

    Private Sub SetInitialValues()

        ' Both radio flags are recorded separately, so CheckForFormChanges can detect a switch in
        ' either direction.
        If rbActive.Checked Then
            m_initialActive = True
        End If
        If rbInactive.Checked Then
            m_initialInActive = True
        End If
        ' Only the date part is kept, so differences in time of day never count as changes.
        m_initialDateActive = dtpDateActive.Value.Date
        m_initialDateInActive = dtpDateInactive.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim
        For i As Integer = 0 To chklstboxSpecialInterests.Items.Count - 1
            ' A check state of 0 is Unchecked; Checked and Indeterminate both count as True.
            m_initialVolunteerInterestsArray(i) = IIf(chklstboxSpecialInterests.GetItemCheckState(i) = 0, False, True)
        Next

    End Sub

    ''' <summary>
    ''' Returns True at the first difference it finds, checking in order: the Active radio, the
    ''' Inactive radio, both dates, the trimmed notes, then each interest flag by position. It
    ''' returns False only when everything matches the baseline.
    ''' </summary>
    Private Function CheckForFormChanges()

        Dim blnVolunteerInterestsArray(40) As Boolean

        Dim blnTest As Boolean = False
        If rbActive.Checked = True Then
            blnTest = True
        Else
            blnTest = False
        End If
        If blnTest <> m_initialActive Then
            Return True
        End If

        If rbInactive.Checked = True Then
            blnTest = True
        Else
            blnTest = False
        End If
        If blnTest <> m_initialInActive Then
            Return True
        End If

        If dtpDateActive.Value.Date <> m_initialDateActive Then
            Return True
        End If

        If dtpDateInactive.Value.Date <> m_initialDateInActive Then
            Return True
        End If

        Dim strTest As String

        ' Trimming means that adding or removing spaces only at the ends of the notes is not
        ' counted as a change.
        strTest = TxtboxNotes.Text.Trim
        If strTest <> m_initialNotes Then
            Return True
        End If
        For i As Integer = 0 To chklstboxSpecialInterests.Items.Count - 1
            blnVolunteerInterestsArray(i) = IIf(chklstboxSpecialInterests.GetItemCheckState(i) = 0, False, True)
        Next
        For c As Integer = 0 To chklstboxSpecialInterests.Items.Count - 1
            If blnVolunteerInterestsArray(c) <> m_initialVolunteerInterestsArray(c) Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        ' Yes runs the save, which closes the form only on success. No discards the changes,
        ' clears g_message and closes. Cancel leaves the form open as it is.
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.Yes
                    Call BtnSave_Click(sender, e)
                Case System.Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case System.Windows.Forms.DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs only when ValidData passes. It writes the volunteer row, then rebuilds the interest
    ''' records, and closes the form only when every call succeeded.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Dim objVolunteer As New cVolunteer
            objVolunteer.notes = TxtboxNotes.Text.Trim
            objVolunteer.personID = g_peopleIDs(0)
            If rbActive.Checked Then objVolunteer.active = True
            If rbInactive.Checked Then objVolunteer.active = False
            objVolunteer.dateActive = dtpDateActive.Value.Date
            ' An active volunteer keeps the 1900-01-01 of cVolunteer, which GetInfo shows as no date.
            If rbInactive.Checked Then objVolunteer.dateInactive = dtpDateInactive.Value.Date

            If g_mode = "edit" Then
                blnResult = volunteerDB.UpdateVolunteer(objVolunteer)
                If blnResult <> True Then
                    MessageBox.Show("Error occurred during record updating", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    g_message = "Volunteer Modified"
                End If
            Else
                ' After a successful insert the mode becomes "edit", so a later save updates this
                ' row instead of inserting it again.
                blnResult = volunteerDB.InsertVolunteer(objVolunteer)
                If blnResult <> True Then
                    MessageBox.Show("Error occurred saving volunteer", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    g_message = "Volunteer Saved"
                    g_mode = "edit"
                End If
            End If
            ' Deleting all interest records and re-adding the checked ones makes the stored set
            ' match the checklist exactly; if an insert fails part way, the records already added
            ' stay.
            blnResult = volunteerDB.DeleteVolunteerInterestRecords(g_peopleIDs(0))
            If blnResult <> True Then
                MessageBox.Show("Error occurred deleting volunteer interest records", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            'Insert volunteer interests
            If chklstboxSpecialInterests.CheckedItems.Count <> 0 Then
                For i As Integer = 0 To chklstboxSpecialInterests.CheckedItems.Count - 1
                    Dim objVolunteerInterests As New cVolunteerInterests
                    objVolunteerInterests.volunteerID = g_peopleIDs(0)
                    objVolunteerInterests.interest = chklstboxSpecialInterests.CheckedItems.Item(i)
                    blnResult = volunteerDB.AddNewVolunteerInterest(objVolunteerInterests)
                    If blnResult <> True Then
                        MessageBox.Show("Error occurred saving volunteer interest records", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Next
            End If
            ' g_message, set above, carries the status text for the next form; the form closes
            ' after backwardNav.
            backwardNav()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears both messages before opening the help page; any exception from Process.Start is
    ''' caught and shown as a message instead.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://docs.example/User-Guide-V2/creating_and_managing_volunteer_activities.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try


    End Sub

    ''' <summary>
    ''' Switches every input control on for editing.
    ''' </summary>
    Private Sub enableControls()

        chklstboxSpecialInterests.Enabled = True
        rbActive.Enabled = True
        rbInactive.Enabled = True
        dtpDateActive.Enabled = True
        dtpDateInactive.Enabled = True
        TxtboxNotes.Enabled = True

    End Sub

#Region "Controls"

    ''' <summary>
    ''' Unchecking Active makes the inactive date the one to edit and locks the active date.
    ''' Checking Active reverses this and blanks the inactive date's display with the single-space
    ''' format.
    ''' </summary>
    Private Sub radBtnActive_CheckedChanged(sender As Object, e As EventArgs) Handles rbActive.CheckedChanged
        If rbActive.Checked = False Then
            dtpDateInactive.Enabled = True
            dtpDateActive.Enabled = False
            dtpDateInactive.Focus()
        Else 'rbActive is checked
            dtpDateInactive.Enabled = False
            dtpDateActive.Enabled = True
            dtpDateInactive.Text = String.Empty
            dtpDateActive.Focus()
            dtpDateInactive.Format = DateTimePickerFormat.Custom
            dtpDateInactive.CustomFormat = " "
        End If
    End Sub

    ''' <summary>
    ''' Choosing Inactive restores the Short format, so a date blanked by the single-space format
    ''' shows again.
    ''' </summary>
    Private Sub rbInactive_CheckedChanged(sender As Object, e As EventArgs) Handles rbInactive.CheckedChanged
        If rbInactive.Checked = True Then
            dtpDateInactive.Format = DateTimePickerFormat.[Short]
        Else
            chklstboxSpecialInterests.Enabled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shared handler for user edits: it sets g_formChanged to True whenever the controls differ
    ''' from the baseline, and never sets it back to False. Pickers are checked only when their
    ''' dropdown closes.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxNotes.TextChanged, chklstboxSpecialInterests.SelectedIndexChanged, _
            dtpDateActive.CloseUp, dtpDateInactive.CloseUp, rbInactive.CheckedChanged
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

End Class
