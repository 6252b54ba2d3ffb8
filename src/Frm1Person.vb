''' <summary>
''' Adds, edits or shows one person, company or organization (PCO). g_peopleMode decides:
''' "addNew" starts blank, "edit" loads g_peopleIDs(0), "view" shows it read-only. A save returns
''' to g_requestingForm through g_message and backwardNav.
''' </summary>
Public Class Frm1Person
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Snapshot of the control values taken after loading; CheckForFormChanges compares with it.
    ''' </summary>
    Private m_initialValues As String = String.Empty

    ''' <summary>
    ''' Load runs its steps in a fixed order: the title, the shared setup, then either blank
    ''' defaults or the stored row, then the view-mode lock, and only then the snapshot. Because the
    ''' snapshot comes last, CheckForFormChanges compares against what the user first saw, so
    ''' closing an untouched form does not ask to save. Any exception in these steps is logged and
    ''' reported here, including a failed conversion in TextOf or FlagOf.
    ''' </summary>
    Private Sub Frm1Person_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Any mode other than addNew and view gets the edit title, not only "edit".
            Select Case g_peopleMode
                Case "addNew"
                    lblTitle.Text = "Add Person, Company, or Organization"
                Case "view"
                    lblTitle.Text = "View Person, Company, or Organization"
                Case Else
                    lblTitle.Text = "Edit Person, Company, or Organization"
            End Select
            SetFormCommonCode()

            ' A new record clears the identification label and photo that SetFormCommonCode just
            ' filled from the PCO globals, and starts at entity type index 0 with the mail list
            ' checked. If checking the mail list box changes its state,
            ' chkboxMailList_CheckedChanged runs and disables the exclusion reason box.
            If g_peopleMode = "addNew" Then
                lblObjectIdentification.Text = String.Empty
                picboxPhoto.Image = Nothing
                CmbboxEntityType.SelectedIndex = 0
                chkboxMailList.Checked = True
            Else
                GetInfo()
            End If
            ' The lock comes after GetInfo, so the loaded values stay visible but cannot be
            ' edited.
            If g_peopleMode = "view" Then
                disableControls()
            End If

            SetInitialValues()
            TxtboxFirstName.Select()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Person.Frm1Person_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the shared header values (identification, photo, pending message) from globals and
    ''' adds the form name to g_inputForms. In addNew mode, Load overwrites the identification and
    ''' photo afterwards.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)
        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        ' "Frm1Person" becomes "Person" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the controls from the people_Table row of g_peopleIDs(0). NULL columns show empty.
    ''' </summary>
    Private Sub GetInfo()
        ' Only the first ID in g_peopleIDs is loaded. A missing dataset or an empty result returns
        ' early and leaves the controls as they are.
        Dim ds As DataSet = peopleDB.GetPerson("dtPerson", CInt(g_peopleIDs(0)))
        If ds Is Nothing OrElse ds.Tables("dtPerson").Rows.Count = 0 Then
            Exit Sub
        End If
        Dim row As DataRow = ds.Tables("dtPerson").Rows(0)

        ' The combo index follows the stored text: "Company" gives 1, "Organization" gives 2, and
        ' any other value falls back to 0, NULL included.
        Select Case TextOf(row("entityType"))
            Case "Company"
                CmbboxEntityType.SelectedIndex = 1
            Case "Organization"
                CmbboxEntityType.SelectedIndex = 2
            Case Else
                CmbboxEntityType.SelectedIndex = 0
        End Select
        TxtboxFirstName.Text = TextOf(row("firstName"))
        TxtboxLastName.Text = TextOf(row("lastName"))
        TxtboxStreet.Text = TextOf(row("street"))
        TxtboxStreet2.Text = TextOf(row("street2"))
        TxtboxCity.Text = TextOf(row("city"))
        TxtboxState.Text = TextOf(row("state"))
        TxtboxZip.Text = TextOf(row("zip"))
        TxtboxPhone.Text = TextOf(row("phone"))
        TxtboxOtherPhone.Text = TextOf(row("otherPhone"))
        TxtboxEmail.Text = TextOf(row("email"))
        TxtboxWebsite.Text = TextOf(row("website"))
        TxtboxContact.Text = TextOf(row("contact"))
        TxtboxRescueContact.Text = TextOf(row("rescueContact"))
        TxtboxFlagReason.Text = TextOf(row("flagReason"))
        TxtboxReasonForExclusion.Text = TextOf(row("reasonForMailListExclusion"))
        TxtboxNotes.Text = TextOf(row("notes"))
        ' Flag columns pass through FlagOf, so a NULL column shows as unchecked.
        chkboxMailList.Checked = FlagOf(row("mailList"))
        chkboxRescue.Checked = FlagOf(row("rescue"))
        chkboxClinic.Checked = FlagOf(row("hospital"))
        chkboxFlag.Checked = FlagOf(row("flag"))
    End Sub

    ''' <summary>
    ''' DBNull and Nothing both become an empty string. Any other value goes through CStr, which
    ''' throws on a type it cannot convert.
    ''' </summary>
    Private Function TextOf(value As Object) As String
        If IsDBNull(value) OrElse value Is Nothing Then Return String.Empty
        Return CStr(value)
    End Function

    ''' <summary>
    ''' DBNull and Nothing read as False. Any other value goes through CBool, so a numeric 0 is
    ''' False and any other number is True.
    ''' </summary>
    Private Function FlagOf(value As Object) As Boolean
        If IsDBNull(value) OrElse value Is Nothing Then Return False
        Return CBool(value)
    End Function

    ''' <summary>
    ''' Only the form's direct child text boxes, check boxes and combo boxes are disabled. Close and
    ''' Help stay usable.
    ''' </summary>
    Private Sub disableControls()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
        Next
        BtnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the last name is required, because it also holds the company or organization name. The
    ''' first name may stay empty.
    ''' </summary>
    Private Function ValidData() As Boolean
        If TxtboxLastName.Text.Trim = String.Empty Then
            lblMessage.Text = "You must enter a last name or company name"
            TxtboxLastName.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds one tab-separated string from the form's direct child controls in Me.Controls order:
    ''' trimmed text for text boxes, True or False for check boxes, and the selected index for combo
    ''' boxes. Because of the trimming, added spaces alone do not count as a change. Example: last
    ''' name "Smith", a checked box and combo index 0 give Smith, a tab, True, a tab, and 0.
    ''' </summary>
    Private Function CurrentValues() As String
        Dim values As New List(Of String)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                values.Add(ctl.Text.Trim)
            ElseIf TypeOf ctl Is CheckBox Then
                values.Add(CStr(DirectCast(ctl, CheckBox).Checked))
            ElseIf TypeOf ctl Is ComboBox Then
                values.Add(CStr(DirectCast(ctl, ComboBox).SelectedIndex))
            End If
        Next
        Return String.Join(vbTab, values)
    End Function

    Private Sub SetInitialValues()
        m_initialValues = CurrentValues()
    End Sub

    Private Function CheckForFormChanges() As Boolean
        Return CurrentValues() <> m_initialValues
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' View mode never prompts, since nothing can be edited there. Yes runs the full save,
        ' which closes the form only when validation and the database write both succeed. Cancel
        ' leaves the form open with its edits.
        If g_peopleMode <> "view" AndAlso CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' g_message is cleared so the requesting screen shows no stale message.
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Validation comes first, so an empty last name leaves the form open with its message. Every
    ''' text field is trimmed. entityType takes the combo's item text, which GetInfo later maps back
    ''' to an index.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim person As New cPeople
        person.entityType = CStr(CmbboxEntityType.SelectedItem)
        person.firstName = TxtboxFirstName.Text.Trim
        person.lastName = TxtboxLastName.Text.Trim
        person.street = TxtboxStreet.Text.Trim
        person.street2 = TxtboxStreet2.Text.Trim
        person.city = TxtboxCity.Text.Trim
        person.state = TxtboxState.Text.Trim
        person.zip = TxtboxZip.Text.Trim
        person.phone = TxtboxPhone.Text.Trim
        person.otherPhone = TxtboxOtherPhone.Text.Trim
        person.email = TxtboxEmail.Text.Trim
        person.website = TxtboxWebsite.Text.Trim
        person.contact = TxtboxContact.Text.Trim
        person.rescueContact = TxtboxRescueContact.Text.Trim
        person.flagReason = TxtboxFlagReason.Text.Trim
        person.reasonForMailListExclusion = TxtboxReasonForExclusion.Text.Trim
        person.notes = TxtboxNotes.Text.Trim
        person.mailList = chkboxMailList.Checked
        person.rescue = chkboxRescue.Checked
        person.hospital = chkboxClinic.Checked
        person.flag = chkboxFlag.Checked

        ' The name as animal records show a person's location: "last, first".
        Dim personName As String = person.lastName
        ' Example: last "Smith" and first "Ann" give "Smith, Ann"; with no first name the result
        ' is just "Smith".
        If person.firstName <> String.Empty Then
            personName = person.lastName & ", " & person.firstName
        End If

        ' A failed insert shows an error and returns before any global is touched, so the form
        ' stays open.
        If g_peopleMode = "addNew" Then
            If Not peopleDB.InsertPerson(person) Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The new PCO becomes the selection, so the requester can show and select it.
            g_personID = peopleDB.GetPersonIDJustAssigned()
            g_peopleIDs.Clear()
            g_peopleNames.Clear()
            ' g_peopleNames receives only the last name, not the combined personName.
            g_peopleIDs.Add(CStr(g_personID))
            g_peopleNames.Add(person.lastName)
            g_message = personName & " added"
        Else
            Dim personID As Integer = CInt(g_peopleIDs(0))
            ' OnEmailList reads g_recordID; it tells whether the mail list choice changed. The
            ' requester's g_recordID is put back afterwards.
            Dim requesterRecordID = g_recordID
            g_recordID = personID
            Dim wasOnMailList As Boolean = peopleDB.OnEmailList()
            g_recordID = requesterRecordID
            ' The mail list state was read before this update, so the comparison below is against
            ' what was stored before this save. A failed update returns before any mail list or
            ' animal change is made.
            If Not peopleDB.UpdatePerson(person, personID) Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Only a change of the check box triggers a call. On to off records the exclusion
            ' reason, off to on puts the PCO back on the list, and an unchanged state does
            ' neither.
            If wasOnMailList AndAlso Not person.mailList Then
                peopleDB.RemoveFromMailList(person.reasonForMailListExclusion, personID)
            ElseIf Not wasOnMailList AndAlso person.mailList Then
                peopleDB.PutOnMailList(personID)
            End If
            ' The new "last, first" name is written to the animal records that use this person ID.
            peopleDB.UpdatePersonInAnimalsTable(personName, personID)
            g_message = personName & " modified"
        End If

        ' The globals are refreshed and g_message is set before backwardNav, so the screen it
        ' returns to sees the saved record and its message.
        peopleDB.SetPCOGlobals()
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' If the guide cannot be opened, the exception is caught and a notice is shown instead.
        Try
            Process.Start("https://docs.example/User-Guide-V2/adding_and_managing_pcos.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' The reason box stays disabled in view mode even when the PCO is off the list.
    ''' </summary>
    Private Sub chkboxMailList_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxMailList.CheckedChanged
        ' The exclusion reason applies only to a PCO off the mail list.
        TxtboxReasonForExclusion.Enabled = Not chkboxMailList.Checked AndAlso g_peopleMode <> "view"
    End Sub

End Class
