' Home form. On load it sizes and styles itself from global settings, limits admin-only buttons by
' role, and puts live counts of reminders and pending thank-yous into button captions. Almost
' every button and menu handler follows one order: PreNav clears the shared g_ selection state and
' records Home as the requesting form, then the handler sets any mode or flag the target form
' reads, writes the target form name to g_navChoice and passes it to navigation.forwardNav.
' Membership navigation first checks that membership types exist. Close asks for confirmation,
' bringing any open input form to the front first and warning about unsaved data when
' g_formChanged is set.
Partial Public Class Frm1Home
    Inherits System.Windows.Forms.Form

#Region "Form Codes"

    ''' <summary>
    ''' Any exception from a step below, including the three database count queries, is logged with
    ''' its stack trace and shown as a generic message, so the form can be left partly set up, with
    ''' later steps such as the button restrictions never run.
    ''' </summary>
    Private Sub Frm1Home_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Try

            ' Set the Background Color of the main pages from the Global Variable g_mainPagesColor
            Me.BackColor = Drawing.Color.FromName(g_mainPagesColor)

            ' This runs before the resize below, so g_formWidth stores the designer width and not
            ' the forced 1090.
            SetFormCommonCode() ' set colors and fonts of controls

            ' Windows 10 Fix 
            'determine resolution (x & y)
            Dim x As Integer = Screen.PrimaryScreen.Bounds.Width
            Dim y As Integer = Screen.PrimaryScreen.Bounds.Height

            'some variables determined on initial form set up by me, based on a resolution with these values - x=1366, y=768
            'because of particular Windows 10-related video configurations (OS reporting a different resolution than what is correct), some PCs are forced to a 125% screen
            'this PC reports back x=1090, y=685 (OS screen coordinates specified below are versus actual screen coordinates)
            'so, if these OS screen coordinates are detected, force it back to actual coordinates

            'resize which results from using the icon in the task bar to maximize when the form is long (animal params form) is causing misrepresentation
            If x = 1366 And y = 768 Then
                ' Only an exact 1366 by 768 primary screen triggers this; every other resolution
                ' keeps the designer size.
                Me.Width = 1090
                Me.Height = 685
            End If

            ' Maximizing comes after the forced size, so for this acronym the maximized state wins
            ' over the 1090 by 685 size.
            If g_rescueAcronym = "RENSAZA" Then WindowState = FormWindowState.Maximized

            'added to disable buttons for anyone other than administrator role - will need handling for animalImages
            If g_role <> "Administrator" Then
                ' Any role text other than exactly "Administrator" disables both buttons,
                ' including an empty role.
                BtnUsers.Enabled = False
                BtnBackup.Enabled = False
            End If

            'hide Adhoc reports option
            BtnAdHocs.Visible = False

            ' Each call sets its button caption once, so the counts reflect the data only as of
            ' when Home was loaded.
            GetVaccProcRemindersCount()
            GetPendingThankYousCount()
            GetTodaysMedRemindersCount()

            ' With BtnClose focused and set as AcceptButton, pressing Enter on Home opens the exit
            ' confirmation.
            BtnClose.Focus()
            Me.AcceptButton = BtnClose 'sets enter key equal to this button

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Home.Frm1Home_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred loading", "Error", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Copies shared appearance and message values into this form; it must run after the back color
    ''' is set and reads the form's width as it stands at that moment.
    ''' </summary>
    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_rescueIdentification
        picboxLogo.Image = g_rescueLogo

        'declaring itself as the return form for the messages
        m_requestingForm = g_requestingForm
        ' Shows a message left in g_message by another form; PreNav clears both the global and the
        ' label before leaving.
        lblMessage.Text = g_message

        'found next two lines of code on the net to set the Application Icon
        Dim Ico As New Icon(myIcon)
        Me.Icon = Ico

        'Add the application name and form name to the Text Caption
        Dim formName As String = Me.Name
        ' Drops the first four characters of the form name, so "Frm1Home" becomes "Home"; a name
        ' shorter than four characters would throw here.
        Dim trimmedName As String = formName.Remove(0, 4)
        ' Caption comes out as name, version and short form name joined by " - ", for example "App
        ' - 2.0 - Home".
        Me.Text = myAppName & " - " & myAppVersion & " - " & trimmedName

        'set any other controls using
        'the modSetControls module
        Call CommonHelper.setControlsOne(Me)

    End Sub
    ''' <summary>
    ''' The table name passed to GetReminders is the one read back, so both must match; if Tables
    ''' returns Nothing, the exception goes to the Load handler's catch.
    ''' </summary>
    Private Sub GetVaccProcRemindersCount()
        Dim ds As DataSet
        ds = healthDB.GetReminders("dtReminders")
        BtnVaccProcReminders.Text = "Vaccinations and Procedures - " & ds.Tables("dtReminders").Rows.Count
    End Sub
    Private Sub GetPendingThankYousCount()
        Dim dsRegularDonations As New DataSet
        Dim dsEventDonations As New DataSet
        Dim pendingThankYouCount As Integer = 0
        ' Regular and event donations come from two separate queries, each into its own named
        ' table.
        dsRegularDonations = donationsDB.GetRegularDonationPendingThankYous("dtRegularDonationPendingThankYous")
        dsEventDonations = donationsDB.GetEventDonationPendingThankYous("dtEventDonationPendingThankYous")
        Dim RegularDonationCount As Integer = dsRegularDonations.Tables("dtRegularDonationPendingThankYous").Rows.Count
        Dim EventDonationCount As Integer = dsEventDonations.Tables("dtEventDonationPendingThankYous").Rows.Count
        ' Example: 3 regular and 2 event rows give the caption "Pending Thank Yous - 5".
        pendingThankYouCount = RegularDonationCount + EventDonationCount
        BtnPendingTYs.Text = "Pending Thank Yous - " & pendingThankYouCount
    End Sub
    Private Sub GetTodaysMedRemindersCount()
        Dim ds As New DataSet
        ' Today.Date carries no time part, so the query gets midnight of the current day.
        Dim medDate As Date = Today.Date
        ds = medsDB.GetMedRemindersPopulate("dtMedReminders", medDate)
        Dim todaysMedCount As Integer = ds.Tables("dtMedReminders").Rows.Count
        BtnTodaysMedsReminders.Text = "Today's Meds - " & todaysMedCount
    End Sub
#End Region

#Region "Button Clicks"

    Private Sub BtnAnimals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAnimals.Click

        ' PreNav runs first in each handler so its clearing does not wipe the flags set after it.
        PreNav()

        ' Called with the current g_rescueID before navigating; this step is only on the button
        ' path, not on the Animals menu item.
        animalsDB.GetAnimalTypes(g_rescueID)
        ' Set after PreNav because PreNav does not touch this flag; the Animals menu item never
        ' sets it.
        g_populationControl = True
        g_navChoice = "Frm1Animals"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnPCOs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles BtnPCOs.Click

        PreNav()

        g_navChoice = "Frm1People"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnAnimalTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles BtnAnimalTypes.Click

        PreNav()

        g_navChoice = "Frm1AnimalTypes"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnEvents.Click

        ' The event IDs are reset here because PreNav leaves them alone; the Events menu item
        ' skips this reset.
        g_previousEventID = 0
        g_eventID = 0

        PreNav()

        g_navChoice = "Frm1Events"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnBackupRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnBackup.Click

        PreNav()

        g_navChoice = "Frm1Backups"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles BtnGroups.Click

        PreNav()

        ' Set on both the Groups button and the Groups menu item before navigating.
        g_groupStatusControl = True

        g_navChoice = "Frm1Groups"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnAnimalBehaviors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAnimalBehaviors.Click

        PreNav()

        ' Cleared here and in Health Procedures; the matching menu items leave g_animalType
        ' unchanged.
        g_animalType = String.Empty

        g_navChoice = "Frm1Behaviors"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnVaccines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnVaccines.Click

        PreNav()

        g_navChoice = "Frm1Vaccines"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnMemberships_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnMemberships.Click

        ' Cleared before the check, while PreNav is skipped on failure, so the label text set
        ' below stays visible on Home.
        g_message = String.Empty

        Dim memberTypeCheck As Boolean
        memberTypeCheck = CheckForMembershipTypes()
        ' When no membership types exist the handler stops on Home and leaves the other globals
        ' and the selection state untouched.
        If memberTypeCheck = False Then
            lblMessage.Text = "No membership types exist"
            Exit Sub
        End If

        PreNav()

        ' g_mode is set after PreNav, which resets it to empty.
        g_mode = "addNew"

        g_navChoice = "Frm1Memberships"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnMembershipTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnMembershipTypes.Click

        PreNav()

        g_navChoice = "Frm1MembershipTypes"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnPreferences.Click

        PreNav()

        g_navChoice = "Frm1Preferences"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnClose.Click

        Dim oform As Form
        Dim oformName As String = String.Empty
        Dim isInputForm As Boolean = False
        Dim doYouWantToCancel As DialogResult

        Try

            ' g_navChoices keeps the input form found by an earlier click, which may be closed by now.
            g_navChoices = String.Empty

            'first check for open input forms 
            For Each oform In Application.OpenForms

                oformName = oform.Name
                For Each formname As String In g_inputForms
                    If oformName = formname Then
                        g_navChoices = formname
                        'also check to see if data has been changed or entered 
                        If g_formChanged = True Then isInputForm = True
                    End If
                Next

            Next

            If g_navChoices <> "" Then
                ' The input form is raised before the dialog so the user can see what would be
                ' lost.
                Application.OpenForms.Item(g_navChoices).BringToFront()
                ' A maximized form stays maximized; any other state, including minimized, ends up
                ' Normal.
                If Application.OpenForms.Item(g_navChoices).WindowState = FormWindowState.Maximized Then
                    Application.OpenForms.Item(g_navChoices).WindowState = FormWindowState.Maximized
                ElseIf Application.OpenForms.Item(g_navChoices).WindowState = FormWindowState.Normal Then
                    Application.OpenForms.Item(g_navChoices).WindowState = FormWindowState.Normal
                Else
                    Application.OpenForms.Item(g_navChoices).WindowState = FormWindowState.Normal
                End If
            End If

            If isInputForm = True Then
                doYouWantToCancel = MessageBox.Show("Exit ZALRINIX? Any unsaved data will be lost.", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Else
                doYouWantToCancel = MessageBox.Show("Exit ZALRINIX?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            End If

            ' Only Yes ends the application; No and Cancel both leave every form open.
            Select Case doYouWantToCancel
                Case Windows.Forms.DialogResult.Yes
                    Application.Exit()
                Case Windows.Forms.DialogResult.No
                    'do nothing let them continue
                Case Windows.Forms.DialogResult.Cancel
                    'don't do anything
            End Select

        Catch ex As Exception
            ' Any exception while searching forms or showing the dialog closes Home instead of the
            ' application.
            MessageBox.Show("Error Occurred")
            Me.Close()
        End Try

    End Sub

    Private Sub BtnAnimalSpecies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAnimalSpecies.Click

        PreNav()

        g_navChoice = "Frm1AnimalSpecies"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnAcquisitionWays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAcquisitionWays.Click

        PreNav()

        g_navChoice = "Frm1AcquisitionWays"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnHealthProcedures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnHealthProcedures.Click

        PreNav()

        g_animalType = String.Empty

        g_navChoice = "Frm1HealthProcedures"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnVaccinationTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnVaccinationTypes.Click

        PreNav()

        g_navChoice = "Frm1VaccinationTypes"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnVolunteerInterests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnVolunteerActivities.Click

        PreNav()

        g_navChoice = "Frm1VolunteerActivities"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnVets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnVets.Click

        PreNav()

        ' Clears the remembered clinic so the clinics form opens without a prior selection.
        g_lastClinicSelected = String.Empty

        g_navChoice = "Frm1ClinicsVets"

        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnMedicines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnMedicines.Click

        PreNav()

        g_navChoice = "Frm1Medicines"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnAutoComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAutoCompletes.Click

        PreNav()

        g_navChoice = "Frm1AutoCompletes"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnDonations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnDonations.Click

        PreNav()

        ' Both the Donations button and menu item set "addNew" after PreNav, which resets g_mode.
        g_mode = "addNew"

        g_navChoice = "Frm1Donations"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnSQRs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnSQRs.Click

        PreNav()

        g_navChoice = "Frm1SearchesQueriesReports"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnUsers.Click

        PreNav()

        g_navChoice = "Frm1Users"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnPendingTYs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnPendingTYs.Click

        PreNav()

        g_navChoice = "Frm1ThankYous"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnChangePassword.Click

        PreNav()

        ' "edit" is the mode the password form receives from this path.
        g_mode = "edit"

        g_navChoice = "Frm1PasswordChange"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnVolunteers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnVolunteers.Click

        PreNav()

        g_navChoice = "Frm1Volunteers"
        navigation.forwardNav(g_navChoice)


    End Sub

    Private Sub BtnMailLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMailLists.Click

        PreNav()

        g_navChoice = "Frm1MailListQuery"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnTodaysMedsReminders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnTodaysMedsReminders.Click

        PreNav()

        g_navChoice = "Frm1MedReminders"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnVaccProcReminders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnVaccProcReminders.Click

        PreNav()

        g_navChoice = "Frm1ReminderList"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnOrganizationalInfo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOrganizationalInfo.Click

        PreNav()

        g_navChoice = "Frm1RescueInfo"
        navigation.forwardNav(g_navChoice)

    End Sub
    ''' <summary>
    ''' Returns False only when the membership types query yields zero rows; an exception from the
    ''' query goes to the caller.
    ''' </summary>
    Private Function CheckForMembershipTypes() As Boolean

        'dataset
        Dim dsMembershipTypes As DataSet

        ' The same table name is used to read the result back below.
        dsMembershipTypes = membershipDB.GetMembershipTypes("dtMembershipTypes")

        If dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count = 0 Then
            Return False
        End If

        Return True

    End Function

#End Region

#Region "Support and Menu Items"

    ''' <summary>
    ''' Resets the shared selection state so the next form starts without a record, person, animal,
    ''' group or photo chosen by an earlier visit.
    ''' </summary>
    Private Sub PreNav()

        g_message = String.Empty
        g_objectIdentification = String.Empty

        g_pcoIdentification = String.Empty
        g_animalIdentification = String.Empty

        'added for new behaviors
        g_pcoPhoto = Nothing
        g_animalPhoto = Nothing
        g_photo = Nothing

        lblMessage.Text = String.Empty
        ' Clear is called on the collections directly, so they must already exist; a Nothing
        ' collection would throw here.
        g_recordIDs.Clear()
        g_recordID = 0
        g_animalID = 0
        g_personID = 0
        g_groupID = 0
        g_animalIDs.Clear()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        ' All three mode globals are emptied, so any handler needing a mode must set it after this
        ' call.
        g_mode = String.Empty
        g_animalMode = String.Empty
        g_peopleMode = String.Empty
        ' Tells the next form that Home asked for it; SetFormCommonCode on a form reads this into
        ' m_requestingForm.
        g_requestingForm = Me.Name

    End Sub
    ''' <summary>
    ''' PreNav runs even though no form opens, so the selection state and message are cleared
    ''' whenever help is opened.
    ''' </summary>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnHelp.Click

        'pre navigation code
        PreNav()

        'open the external documents
        Try
            ' A failure to start the process shows the message instead of logging the error.
            Process.Start("https://www.userguide.example/ZALRINIX-User-Guide-V2/exploring_the_home_screen.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub BtnAdHocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAdHocs.Click

        ' PreNav already empties g_message, so the assignment below leaves it empty as before.
        PreNav()

        g_message = String.Empty

        g_navChoice = "Frm1AdHocs"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnLatestRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnLatestRelease.Click

        PreNav()

        g_message = String.Empty

        g_navChoice = "Frm1LatestRelease"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnUserGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnUserGuide.Click

        'pre navigation code
        PreNav()

        'open the external documents
        Try
            Process.Start("https://www.userguide.example/ZALRINIX-User-Guide-V2/index.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    ''' <summary>
    ''' Empty handler; choosing Home from the menu on Home has no effect.
    ''' </summary>
    Private Sub HomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeToolStripMenuItem.Click

    End Sub
    Private Sub AnimalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalsToolStripMenuItem.Click

        ' Unlike the Animals button, this path neither calls GetAnimalTypes nor sets
        ' g_populationControl.
        PreNav()

        g_navChoice = "Frm1Animals"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub PeopleCompaniesOrganizationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeopleCompaniesOrganizationsToolStripMenuItem.Click

        PreNav()

        g_navChoice = "Frm1People"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub EventsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventsToolStripMenuItem.Click

        ' Unlike the Events button, g_previousEventID and g_eventID are not reset here.
        PreNav()

        g_navChoice = "Frm1Events"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub DonationsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonationsToolStripMenuItem2.Click

        PreNav()

        g_mode = "addNew"

        g_navChoice = "Frm1Donations"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub MembershipsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembershipsToolStripMenuItem2.Click

        ' Here PreNav runs before the membership type check, so the selection state is cleared
        ' even when navigation is refused.
        PreNav()

        Dim memberTypeCheck As Boolean
        memberTypeCheck = CheckForMembershipTypes()
        If memberTypeCheck = False Then
            ' Set after PreNav cleared the label, so the message stays visible.
            lblMessage.Text = "No membership types exist"
            Exit Sub
        End If

        PreNav()

        g_mode = "addNew"

        g_navChoice = "Frm1Memberships"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub GroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupsToolStripMenuItem.Click

        PreNav()

        g_groupStatusControl = True

        g_navChoice = "Frm1Groups"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub VolunteersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolunteersToolStripMenuItem1.Click

        PreNav()

        g_navChoice = "Frm1Volunteers"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub VaccinationsAndProceduresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VaccinationsAndProceduresToolStripMenuItem.Click

        PreNav()

        ' Goes to the same reminder list form as the Vaccinations and Procedures button.
        g_navChoice = "Frm1ReminderList"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub MedsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MedsToolStripMenuItem.Click

        PreNav()

        ' Opens the same med reminders form as the Today's Meds button.
        g_navChoice = "Frm1MedReminders"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub ThankYousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThankYousToolStripMenuItem.Click

        PreNav()

        g_navChoice = "Frm1ThankYous"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub OrganizationInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrganizationInfoToolStripMenuItem.Click

        PreNav()

        g_navChoice = "Frm1RescueInfo"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub AnimalTypesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalTypesToolStripMenuItem1.Click

        PreNav()

        g_navChoice = "Frm1AnimalTypes"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub AnimalSpeciesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalSpeciesToolStripMenuItem.Click

        PreNav()

        g_navChoice = "Frm1AnimalSpecies"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub AcquisitionWaysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquisitionWaysToolStripMenuItem.Click

        PreNav()

        g_navChoice = "Frm1AcquisitionWays"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub AnimalBehaviorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimalBehaviorsToolStripMenuItem.Click

        PreNav()

        ' g_animalType keeps its previous value on this path, unlike the Behaviors button.
        g_navChoice = "Frm1Behaviors"
        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub HealthProceduresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HealthProceduresToolStripMenuItem.Click

        PreNav()

        ' g_animalType is not cleared here, unlike the Health Procedures button.
        g_navChoice = "Frm1HealthProcedures"
        navigation.forwardNav(g_navChoice)

    End Sub
#End Region
End Class
