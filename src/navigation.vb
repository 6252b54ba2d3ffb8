''' <summary>
''' Central screen switching. Every screen is identified by the string that is matched against
''' Form.Name in OpenForms and used as a Case label below. A screen is reachable only if those two
''' agree.
''' </summary>
Module navigation
    ''' <summary>
    ''' Takes the screen name untyped. It never opens a second copy of a screen that is already
    ''' open: that copy is surfaced instead. A name not found among the open forms is passed to
    ''' formToOpen.
    ''' </summary>
    Public Sub forwardNav(g_navChoice)
        Dim i As Integer

        ' Walks OpenForms by index and compares each Name with the requested one. With no forms
        ' open the loop body never runs and control goes straight to formToOpen.
        For i = 0 To My.Application.OpenForms.Count - 1
            ' Worked case: with Frm1Home open but minimized, forwardNav("Frm1Home") matches here,
            ' brings that form forward, sets it to Normal and exits. formToOpen is never reached
            ' and no second Frm1Home is built. The Name must equal the requested text exactly, and
            ' how letter case is compared follows the project's Option Compare setting.
            If My.Application.OpenForms.Item(i).Name = g_navChoice Then
                ' The matched form is fetched again by name rather than through index i. If two
                ' open forms share a name, the lookup decides which one is raised.
                Application.OpenForms.Item(g_navChoice).BringToFront()
                ' Maximized and Normal are written back unchanged, so the form keeps its size.
                ' Only the remaining state, Minimized, reaches the Else at the bottom.
                If Application.OpenForms.Item(g_navChoice).WindowState = FormWindowState.Maximized Then
                    Application.OpenForms.Item(g_navChoice).WindowState = FormWindowState.Maximized
                Else
                    ' Reached only for a form that is not maximized, so the state here is Normal
                    ' or Minimized. Each of the three FormWindowState values therefore ends in
                    ' exactly one assignment before Exit Sub.
                    If Application.OpenForms.Item(g_navChoice).WindowState = FormWindowState.Normal Then
                        Application.OpenForms.Item(g_navChoice).WindowState = FormWindowState.Normal

                    Else
                        ' A minimized form would be raised but stay invisible on the taskbar.
                        ' Setting Normal restores it to its normal size.
                        Application.OpenForms.Item(g_navChoice).WindowState = FormWindowState.Normal

                    End If
                End If

                ' Stops here so the fall-through call to formToOpen below runs only when no open
                ' form matched.
                Exit Sub
            End If
        Next
        ' Reached only after every open form has been checked without a match.
        Call formToOpen(g_navChoice)
        ' Exit Sub directly before End Sub changes nothing. Once formToOpen returns, the method
        ' would end here anyway.
        Exit Sub

    End Sub
    ''' <summary>
    ''' Creates and shows a new instance of the named screen with no check for an existing one.
    ''' Calling it directly rather than through forwardNav can leave two copies of the same screen
    ''' open.
    ''' </summary>
    Public Sub formToOpen(g_navChoice)

        ' Each branch builds a fresh form and shows it modelessly. Show returns at once, so the
        ' caller carries on while the new screen is open. Nothing here closes the calling screen.
        Select Case g_navChoice
            ' Adding a screen means adding a Case whose string equals that form's Name. Otherwise
            ' forwardNav cannot find it once open, and this Select reports an error.
            Case "Frm1Login"
                ' Select Case tests g_navChoice against each label from the top and runs only the
                ' first one that matches. Visual Basic never falls through into the next Case. An
                ' untyped parameter compiles only with Option Strict Off, so the comparison is
                ' late-bound: a Nothing argument compares like an empty string, matches no label
                ' and ends in Case Else.
                Dim frmLogin = New Frm1Login
                ' The local variable is the only reference taken here. The form still stays alive
                ' after End Select, because an open form is held in the same open-forms collection
                ' that forwardNav scans until it closes.
                frmLogin.Show()
            ' No Try block surrounds construction. An exception thrown while building any of these
            ' forms travels straight back to whoever called formToOpen or forwardNav.
            Case "Frm1Home"
                Dim frmHome = New Frm1Home
                frmHome.Show()
            ' Both Frm1AnimalTypes and Frm1AnimalType also have Cases in backNav, so either screen
            ' can be rebuilt by backwardNav when it is the requesting form.
            Case "Frm1AnimalTypes"
                Dim frmAnimalTypes = New Frm1AnimalTypes
                frmAnimalTypes.Show()

            Case "Frm1AnimalType"
                ' The local variable takes the form's own class name. Inside this Case block that
                ' name now means the variable, so the Show call below acts on the new instance
                ' rather than on the project's default instance of Frm1AnimalType.
                Dim Frm1AnimalType = New Frm1AnimalType
                Frm1AnimalType.Show()

            Case "Frm1AcquisitionWays"
                Dim frmAcquisitionWays = New Frm1AcquisitionWays
                frmAcquisitionWays.Show()
            ' backNav has no Case for "Frm1AcquisitionWay". If g_message holds text and
            ' g_requestingForm is this name, backwardNav closes the open copy and then only the
            ' error message appears. Nothing is opened in its place.
            Case "Frm1AcquisitionWay"
                Dim Frm1AcquisitionWay = New Frm1AcquisitionWay
                Frm1AcquisitionWay.Show()
            Case "Frm1AnimalSpecies"
                Dim frmAnimalSpecies = New Frm1AnimalSpecies
                frmAnimalSpecies.Show()

            Case "Frm1AnimalSpecie"
                Dim Frm1AnimalSpecie = New Frm1AnimalSpecie
                Frm1AnimalSpecie.Show()

            Case "Frm1Animals"
                Dim frmAnimals = New Frm1Animals
                frmAnimals.Show()
            Case "Frm1Animal"
                ' As New declares the variable with the form type and creates the instance in one
                ' step. The = New form used in most other branches also builds one instance and
                ' calls its Show, so the two spellings behave alike here.
                Dim frmAnimal As New Frm1Animal
                frmAnimal.Show()
            Case "Frm1EditIntake"
                Dim frmEditIntake = New Frm1EditIntake
                frmEditIntake.Show()
            Case "Frm1EditAnimal"
                Dim frmEditAnimal = New Frm1EditAnimal
                frmEditAnimal.Show()
            ' Neither Frm1EditAnimal nor Frm1EditBehavior has a Case in backNav, while
            ' Frm1EditIntake above does. Of these three, only the intake screen can be rebuilt on
            ' the back path.
            Case "Frm1EditBehavior"
                Dim frmEditBehavior = New Frm1EditBehavior
                frmEditBehavior.Show()
            Case "Frm1Behaviors"
                Dim frmBehaviors = New Frm1Behaviors
                frmBehaviors.Show()
            ' backNav can reopen Frm1Behaviors but has no Case for Frm1Behavior, which is built
            ' here.
            Case "Frm1Behavior"
                Dim Frm1Behavior = New Frm1Behavior
                Frm1Behavior.Show()
            Case "Frm1People"
                Dim frmPeople = New Frm1People
                frmPeople.Show()
            Case "Frm1Vaccine"
                Dim frmVaccine As New Frm1Vaccine
                frmVaccine.Show()
            Case "Frm1NewMilestone"
                Dim Frm1NewMilestone = New Frm1NewMilestone
                Frm1NewMilestone.Show()
            Case "Frm1VolunteerActivities"
                Dim Frm1VolunteerActivities = New Frm1VolunteerActivities
                Frm1VolunteerActivities.Show()
            ' Frm1VolunteerActivities has a backNav Case and Frm1VolunteerActivity does not. With
            ' this name as the requesting form, backwardNav closes it and ends in the error
            ' message.
            Case "Frm1VolunteerActivity"
                Dim Frm1VolunteerActivity = New Frm1VolunteerActivity
                Frm1VolunteerActivity.Show()
            Case "Frm1PeopleMilestoneDetail"
                Dim Frm1PeopleMilestoneDetail = New Frm1PeopleMilestoneDetail
                Frm1PeopleMilestoneDetail.Show()
            Case "Frm1Volunteers"
                Dim Frm1Volunteers = New Frm1Volunteers
                Frm1Volunteers.Show()
            ' Frm1Volunteers is listed in backNav, but Frm1Volunteer and Frm1VolunteerReport below
            ' it are not.
            Case "Frm1Volunteer"
                Dim Frm1Volunteer = New Frm1Volunteer
                Frm1Volunteer.Show()
            Case "Frm1VolunteerReport"
                Dim Frm1VolunteerReport = New Frm1VolunteerReport
                Frm1VolunteerReport.Show()
            ' Worked case for the back path: with g_message non-empty and g_requestingForm =
            ' "Frm1Adoption", backwardNav closes the open Frm1Adoption and calls
            ' backNav("Frm1Adoption"). It finds no Case there and shows "Navigation Error", so
            ' only this forward path can open the screen.
            Case "Frm1Adoption"
                Dim Frm1Adoption = New Frm1Adoption
                Frm1Adoption.Show()
            Case "Frm1History"
                Dim Frm1History = New Frm1History
                Frm1History.Show()
            Case "Frm1ThankYous"
                Dim Frm1ThankYous = New Frm1ThankYous
                Frm1ThankYous.Show()
            Case "Frm1Donations"
                Dim Frm1Donations = New Frm1Donations
                Frm1Donations.Show()
            ' backNav handles "Frm1Donations" but has no Case for "Frm1Donation", so of this pair
            ' only the first can be rebuilt through backwardNav.
            Case "Frm1Donation"
                Dim Frm1Donation = New Frm1Donation
                Frm1Donation.Show()

            ' Frm1PCODonations, Frm1DonationQuery and Frm1DonationSearch all have matching Cases
            ' in backNav as well.
            Case "Frm1PCODonations"
                Dim Frm1PCODonations = New Frm1PCODonations
                Frm1PCODonations.Show()
            Case "Frm1DonationQuery"
                Dim Frm1DonationQuery = New Frm1DonationQuery
                Frm1DonationQuery.Show()
            Case "Frm1DonationSearch"
                Dim Frm1DonationSearch = New Frm1DonationSearch
                Frm1DonationSearch.Show()
            Case "Frm1ClinicsVets"
                Dim Frm1ClinicsVets = New Frm1ClinicsVets
                Frm1ClinicsVets.Show()

            ' "Frm1ClinicsVets" above is listed in backNav, but "Frm1ClinicsVet" here is not.
            Case "Frm1ClinicsVet"
                Dim Frm1ClinicsVet = New Frm1ClinicsVet
                Frm1ClinicsVet.Show()

            ' Of the vaccination screens from here to Frm1SingleVaccReminder, backNav has Cases
            ' only for Frm1VaccinationTypes and Frm1Vaccinations.
            Case "Frm1VaccinationTypes"
                Dim Frm1VaccinationTypes = New Frm1VaccinationTypes
                Frm1VaccinationTypes.Show()
            Case "Frm1VaccinationType"
                Dim Frm1VaccinationType = New Frm1VaccinationType
                Frm1VaccinationType.Show()
            Case "Frm1Vaccination"
                Dim Frm1Vaccination = New Frm1Vaccination
                Frm1Vaccination.Show()
            Case "Frm1Vaccinations"
                Dim Frm1Vaccinations = New Frm1Vaccinations
                Frm1Vaccinations.Show()
            Case "Frm1SingleVaccination"
                Dim Frm1SingleVaccination = New Frm1SingleVaccination
                Frm1SingleVaccination.Show()
            Case "Frm1SingleVaccReminder"
                Dim Frm1SingleVaccReminder = New Frm1SingleVaccReminder
                Frm1SingleVaccReminder.Show()
            ' Both Frm1SOAP and Frm1SOAPs have backNav Cases. The two labels differ only by a
            ' final letter, so a one-letter slip in a caller's string opens the other screen
            ' instead of reaching Case Else.
            Case "Frm1SOAP"
                Dim Frm1SOAP = New Frm1SOAP
                Frm1SOAP.Show()
            Case "Frm1SOAPs"

                Dim Frm1SOAPs = New Frm1SOAPs
                Frm1SOAPs.Show()
            ' From here to Frm1SingleProcedure, backNav covers only Frm1HealthProcedures and
            ' Frm1Procedures. Frm1HealthProcedure, Frm1Procedure, Frm1SingleProcedure and
            ' Frm1Reminder are forward-only.
            Case "Frm1HealthProcedures"
                Dim Frm1HealthProcedures = New Frm1HealthProcedures
                Frm1HealthProcedures.Show()
            Case "Frm1HealthProcedure"
                Dim Frm1HealthProcedure = New Frm1HealthProcedure
                Frm1HealthProcedure.Show()
            Case "Frm1Procedures"
                Dim Frm1Procedures = New Frm1Procedures
                Frm1Procedures.Show()
            Case "Frm1Procedure"
                Dim Frm1Procedure = New Frm1Procedure
                Frm1Procedure.Show()
            Case "Frm1SingleProcedure"
                Dim Frm1SingleProcedure = New Frm1SingleProcedure
                Frm1SingleProcedure.Show()
            Case "Frm1Reminder"
                Dim Frm1Reminder = New Frm1Reminder
                Frm1Reminder.Show()
            Case "Frm1HealthHistory"
                Dim Frm1HealthHistory = New Frm1HealthHistory
                Frm1HealthHistory.Show()
            Case "Frm1AnimalSearch"
                Dim Frm1AnimalSearch = New Frm1AnimalSearch
                Frm1AnimalSearch.Show()
            Case "Frm1MilestoneSearch"
                Dim Frm1MilestoneSearch = New Frm1MilestoneSearch
                Frm1MilestoneSearch.Show()
            Case "Frm1Vaccine"
                Dim Frm1Vaccine = New Frm1Vaccine
                Frm1Vaccine.Show()
            ' Of the medication screens, backNav can rebuild Frm1Medicines, Frm1Prescriptions and
            ' Frm1Meds. It cannot rebuild Frm1Medicine, Frm1Prescription, Frm1ViewPrescription or
            ' Frm1MedGiven.
            Case "Frm1Medicines"
                Dim Frm1Medicines = New Frm1Medicines
                Frm1Medicines.Show()
            Case "Frm1Medicine"
                Dim frmMedicine = New Frm1Medicine
                frmMedicine.Show()
            Case "Frm1Prescriptions"
                Dim frmPrescriptions = New Frm1Prescriptions
                frmPrescriptions.Show()
            Case "Frm1Prescription"
                Dim Frm1Prescription = New Frm1Prescription
                Frm1Prescription.Show()
            Case "Frm1ViewPrescription"
                Dim Frm1ViewPrescription = New Frm1ViewPrescription
                Frm1ViewPrescription.Show()
            Case "Frm1Meds"
                Dim frmMeds As New Frm1Meds
                frmMeds.Show()
            Case "Frm1MedGiven"
                Dim frmMedGiven = New Frm1MedGiven
                frmMedGiven.Show()
            ' Frm1Person has no backNav Case, while Frm1People and Frm1DeletePerson both do.
            Case "Frm1Person"
                Dim frmPerson = New Frm1Person
                frmPerson.Show()
            Case "Frm1DeletePerson"
                Dim Frm1DeletePerson = New Frm1DeletePerson
                Frm1DeletePerson.Show()
            ' Every reminder screen from here to Frm1SingleProcReminder also has a backNav Case.
            ' Frm1ReminderReport, just after, does not.
            Case "Frm1ReminderList"
                Dim Frm1ReminderList = New Frm1ReminderList
                Frm1ReminderList.Show()
            Case "Frm1SetVaccReminders"
                Dim frmSetVaccReminders = New Frm1SetVaccReminders
                frmSetVaccReminders.Show()
            Case "Frm1SetProcReminders"
                Dim frmSetProcReminders = New Frm1SetProcReminders
                frmSetProcReminders.Show()
            Case "Frm1SingleProcReminder"
                Dim Frm1SingleProcReminder = New Frm1SingleProcReminder
                Frm1SingleProcReminder.Show()
            Case "Frm1ReminderReport"
                Dim Frm1ReminderReport = New Frm1ReminderReport
                Frm1ReminderReport.Show()
            ' backNav lists Frm1Attachments, Frm1RescueGroups and Frm1RescueGroupsValidation from
            ' this stretch. Frm1Attachment, Frm1AnimalSelection and Frm1AnimalReport are
            ' forward-only.
            Case "Frm1Attachments"
                Dim Frm1Attachments = New Frm1Attachments
                Frm1Attachments.Show()
            Case "Frm1Attachment"
                Dim Frm1Attachment = New Frm1Attachment
                Frm1Attachment.Show()
            Case "Frm1AnimalSelection"
                Dim Frm1AnimalSelection = New Frm1AnimalSelection
                Frm1AnimalSelection.Show()
            Case "Frm1AnimalReport"
                Dim Frm1AnimalReport = New Frm1AnimalReport
                Frm1AnimalReport.Show()
            Case "Frm1RescueGroups"
                Dim Frm1RescueGroups = New Frm1RescueGroups
                Frm1RescueGroups.Show()
            ' Here the form is shown exactly as constructed. Only backNav forces Enabled to True
            ' before showing it, so the two paths can display it differently if its construction
            ' leaves it disabled.
            Case "Frm1RescueGroupsValidation"
                Dim Frm1RescueGroupsValidation = New Frm1RescueGroupsValidation
                Frm1RescueGroupsValidation.Show()
            ' None of Frm1Return, Frm1Foster or Frm1Surrender has a Case in backNav.
            Case "Frm1Return"

                Dim Frm1Return = New Frm1Return
                Frm1Return.Show()
            Case "Frm1Foster"
                Dim Frm1Foster = New Frm1Foster
                Frm1Foster.Show()
            Case "Frm1Surrender"
                Dim frmSurrender = New Frm1Surrender
                frmSurrender.Show()
            Case "Frm1MilestoneQuery"
                Dim Frm1MilestoneQuery = New Frm1MilestoneQuery
                Frm1MilestoneQuery.Show()
            Case "Frm1Milestones"
                Dim Frm1Milestones = New Frm1Milestones
                Frm1Milestones.Show()
            Case "Frm1HealthHistory"
                Dim Frm1HealthHistory = New Frm1HealthHistory
                Frm1HealthHistory.Show()
            Case "Frm1HealthNotes"
                Dim Frm1HealthNotes = New Frm1HealthNotes
                Frm1HealthNotes.Show()
            ' Frm1HealthNotes above can be rebuilt by backNav, but Frm1HealthNote has no Case
            ' there.
            Case "Frm1HealthNote"
                Dim Frm1HealthNote = New Frm1HealthNote
                Frm1HealthNote.Show()
            Case "Frm1MedReminders"
                Dim Frm1MedReminders = New Frm1MedReminders
                Frm1MedReminders.Show()
            ' Frm1MedReminders is in backNav, but Frm1MedRemindersReport is not.
            Case "Frm1MedRemindersReport"
                Dim Frm1MedRemindersReport = New Frm1MedRemindersReport
                Frm1MedRemindersReport.Show()
            Case "Frm1Vaccines"
                Dim Frm1Vaccines = New Frm1Vaccines
                Frm1Vaccines.Show()
            Case "Frm1AnimalHealthReport"
                Dim Frm1AnimalHealthReport = New Frm1AnimalHealthReport
                Frm1AnimalHealthReport.Show()
            Case "Frm1MilestoneDetail"
                Dim Frm1MilestoneDetail = New Frm1MilestoneDetail
                Frm1MilestoneDetail.Show()
            Case "Frm1MailLists"
                Dim Frm1MailLists = New Frm1MailLists
                Frm1MailLists.Show()
            Case "Frm1Users"
                Dim Frm1Users = New Frm1Users
                Frm1Users.Show()
            ' backNav lists Frm1Users but not Frm1User.
            Case "Frm1User"
                Dim Frm1User = New Frm1User
                Frm1User.Show()
            ' Frm1SingleAnimalBehaviors has a backNav Case, while Frm1MultipleAnimalBehaviors does
            ' not.
            Case "Frm1MultipleAnimalBehaviors"
                Dim Frm1MultipleAnimalBehaviors = New Frm1MultipleAnimalBehaviors
                Frm1MultipleAnimalBehaviors.Show()
            Case "Frm1SingleAnimalBehaviors"
                Dim Frm1SingleAnimalBehaviors = New Frm1SingleAnimalBehaviors
                Frm1SingleAnimalBehaviors.Show()
            ' Among the event screens, backNav covers Frm1Events, Frm1EventPersonnel,
            ' Frm1EventPersonnelSearch, Frm1EventConnection and Frm1EventQuery. Frm1Event,
            ' Frm1EventAttendee, Frm1EventDonation, Frm1EventOther and Frm1EventSponsorshipLevels
            ' are forward-only.
            Case "Frm1Event"
                Dim Frm1Event = New Frm1Event
                Frm1Event.Show()
            Case "Frm1EventPersonnel"
                Dim Frm1EventPersonnel = New Frm1EventPersonnel
                Frm1EventPersonnel.Show()

            Case "Frm1EventPersonnelSearch"
                Dim Frm1EventPersonnelSearch = New Frm1EventPersonnelSearch
                Frm1EventPersonnelSearch.Show()
            Case "Frm1EventAttendee"
                Dim Frm1EventAttendee = New Frm1EventAttendee
                Frm1EventAttendee.Show()
            Case "Frm1EventDonation"
                Dim Frm1EventDonation = New Frm1EventDonation
                Frm1EventDonation.Show()
            Case "Frm1EventOther"

                Dim Frm1EventOther = New Frm1EventOther
                Frm1EventOther.Show()

            Case "Frm1EventConnection"

                Dim Frm1EventConnection = New Frm1EventConnection
                Frm1EventConnection.Show()

            ' Every membership screen from here to Frm1MembershipSearch also has a backNav Case.
            ' Frm1MembershipDetails, further down, does not.
            Case "Frm1MembershipTypes"

                Dim Frm1MembershipTypes = New Frm1MembershipTypes
                Frm1MembershipTypes.Show()
            Case "Frm1MembershipType"

                Dim Frm1MembershipType = New Frm1MembershipType
                Frm1MembershipType.Show()

            Case "Frm1Memberships"

                Dim Frm1Memberships = New Frm1Memberships
                Frm1Memberships.Show()
            Case "Frm1Membership"

                Dim Frm1Membership = New Frm1Membership
                Frm1Membership.Show()
            Case "Frm1PCOMemberships"

                Dim Frm1PCOMemberships = New Frm1PCOMemberships
                Frm1PCOMemberships.Show()
            Case "Frm1MembershipQuery"

                Dim Frm1MembershipQuery = New Frm1MembershipQuery
                Frm1MembershipQuery.Show()
            Case "Frm1MembershipSearch"

                Dim Frm1MembershipSearch = New Frm1MembershipSearch
                Frm1MembershipSearch.Show()

            Case "Frm1SpayNeuterVoucher"

                Dim Frm1SpayNeuterVoucher = New Frm1SpayNeuterVoucher
                Frm1SpayNeuterVoucher.Show()
            ' Frm1ExpiredSNCerts has no Case in backNav.
            Case "Frm1ExpiredSNCerts"

                Dim Frm1ExpiredSNCerts = New Frm1ExpiredSNCerts
                Frm1ExpiredSNCerts.Show()

            Case "Frm1EventQuery"

                Dim Frm1EventQuery = New Frm1EventQuery
                Frm1EventQuery.Show()

            Case "Frm1Events"
                Dim Frm1Events = New Frm1Events
                Frm1Events.Show()
            Case "Frm1EventSponsorshipLevels"
                Dim Frm1EventSponsorshipLevels = New Frm1EventSponsorshipLevels
                Frm1EventSponsorshipLevels.Show()

            ' Frm1AuctionItems, Frm1RaffleItems and Frm1RescueInfo all have matching Cases in
            ' backNav.
            Case "Frm1AuctionItems"

                Dim Frm1AuctionItems = New Frm1AuctionItems
                Frm1AuctionItems.Show()
            Case "Frm1RaffleItems"

                Dim Frm1RaffleItems = New Frm1RaffleItems
                Frm1RaffleItems.Show()
            Case "Frm1RescueInfo"

                Dim Frm1RescueInfo = New Frm1RescueInfo
                Frm1RescueInfo.Show()

            Case "Frm1MembershipDetails"

                Dim Frm1MembershipDetails = New Frm1MembershipDetails
                Frm1MembershipDetails.Show()
            Case "Frm1PeopleSearch"

                Dim Frm1PeopleSearch = New Frm1PeopleSearch
                Frm1PeopleSearch.Show()
            Case "Frm1SearchesQueriesReports"

                Dim Frm1SearchesQueriesReports = New Frm1SearchesQueriesReports
                Frm1SearchesQueriesReports.Show()
            Case "Frm1Preferences"

                Dim Frm1Preferences = New Frm1Preferences
                Frm1Preferences.Show()

            ' backNav lists Frm1AutoCompletes but has no Case for Frm1AutoComplete or
            ' Frm1PasswordChange.
            Case "Frm1AutoCompletes"

                Dim Frm1AutoCompletes = New Frm1AutoCompletes
                Frm1AutoCompletes.Show()

            Case "Frm1AutoComplete"

                Dim Frm1AutoComplete = New Frm1AutoComplete
                Frm1AutoComplete.Show()
            Case "Frm1PasswordChange"

                Dim Frm1PasswordChange = New Frm1PasswordChange
                Frm1PasswordChange.Show()
            ' Frm1Backups is in backNav, but Frm1Backup and Frm1BackupDetail are not.
            Case "Frm1Backups"

                Dim Frm1Backups = New Frm1Backups
                Frm1Backups.Show()

            Case "Frm1Backup"

                Dim Frm1Backup = New Frm1Backup
                Frm1Backup.Show()
            Case "Frm1BackupDetail"

                Dim frmBackupDetail = New Frm1BackupDetail
                frmBackupDetail.Show()
            ' Of the group screens, backNav covers Frm1Groups, Frm1GroupMembers,
            ' Frm1GroupMembersSearch, Frm1AddGroupMember and Frm1GroupMembershipHistory.
            ' Frm1Group, Frm1GroupMember, Frm1DeactivateGroupMember and Frm1DeactivateGroup are
            ' forward-only.
            Case "Frm1Groups"

                Dim Frm1Groups = New Frm1Groups
                Frm1Groups.Show()
            Case "Frm1Group"

                Dim Frm1Group = New Frm1Group
                Frm1Group.Show()
            Case "Frm1GroupMembers"

                Dim Frm1GroupMembers = New Frm1GroupMembers
                Frm1GroupMembers.Show()

            Case "Frm1GroupMember"

                Dim Frm1GroupMember = New Frm1GroupMember
                Frm1GroupMember.Show()

            Case "Frm1GroupMembersSearch"

                Dim Frm1GroupMembersSearch = New Frm1GroupMembersSearch
                Frm1GroupMembersSearch.Show()

            Case "Frm1AddGroupMember"

                Dim Frm1AddGroupMember = New Frm1AddGroupMember
                Frm1AddGroupMember.Show()

            Case "Frm1DeactivateGroupMember"

                Dim Frm1DeactivateGroupMember = New Frm1DeactivateGroupMember
                Frm1DeactivateGroupMember.Show()
            Case "Frm1GroupMembershipHistory"

                Dim Frm1GroupMembershipHistory = New Frm1GroupMembershipHistory
                Frm1GroupMembershipHistory.Show()
            Case "Frm1DeactivateGroup"

                Dim Frm1DeactivateGroup = New Frm1DeactivateGroup
                Frm1DeactivateGroup.Show()

            Case "Frm1SpayNeuterVoucher"

                Dim Frm1SpayNeuterVoucher = New Frm1SpayNeuterVoucher
                Frm1SpayNeuterVoucher.Show()

            ' Frm1Voucher, Frm1VoucherQuery and Frm1VoucherSearch have backNav Cases, while
            ' Frm1VoucherClose does not.
            Case "Frm1Voucher"

                Dim Frm1Voucher = New Frm1Voucher
                Frm1Voucher.Show()

            Case "Frm1VoucherQuery"

                Dim Frm1VoucherQuery = New Frm1VoucherQuery
                Frm1VoucherQuery.Show()

            Case "Frm1VoucherSearch"

                Dim Frm1VoucherSearch = New Frm1VoucherSearch
                Frm1VoucherSearch.Show()

            Case "Frm1VoucherClose"

                Dim Frm1VoucherClose = New Frm1VoucherClose
                Frm1VoucherClose.Show()
            ' Frm1CurrentFostersQuery, Frm1HealthQuery and Frm1HealthSearch can all be rebuilt by
            ' backNav.
            Case "Frm1CurrentFostersQuery"

                Dim Frm1CurrentFostersQuery = New Frm1CurrentFostersQuery
                Frm1CurrentFostersQuery.Show()

            Case "Frm1HealthQuery"

                Dim Frm1HealthQuery = New Frm1HealthQuery
                Frm1HealthQuery.Show()
            Case "Frm1HealthSearch"

                Dim Frm1HealthSearch = New Frm1HealthSearch
                Frm1HealthSearch.Show()
            ' None of Frm1AdHocs, Frm1MailListQuery, Frm1LatestRelease or Frm1Relocate has a Case
            ' in backNav.
            Case "Frm1AdHocs"

                Dim Frm1AdHocs = New Frm1AdHocs
                Frm1AdHocs.Show()
            Case "Frm1MailListQuery"

                Dim Frm1MailListQuery = New Frm1MailListQuery
                Frm1MailListQuery.Show()
            Case "Frm1LatestRelease"

                Dim Frm1LatestRelease = New Frm1LatestRelease
                Frm1LatestRelease.Show()
            Case "Frm1Relocate"

                Dim Frm1Relocate = New Frm1Relocate
                Frm1Relocate.Show()
            Case "Frm1PetSites"

                ' Visual Basic identifiers are case-insensitive, so the lower-case frm1PetSites
                ' names the same class that a capitalised spelling would. Callers still have to
                ' pass the label text "Frm1PetSites".
                Dim frmPetSites = New frm1PetSites()
                frmPetSites.Show()
            Case "Frm1Petfinder"

                Dim frmPetfinder = New frm1Petfinder()
                frmPetfinder.Show()
            Case "Frm1PetfinderValidation"

                ' Unlike Frm1RescueGroupsValidation on the back path, this form is shown as
                ' constructed on both paths. Neither formToOpen nor backNav touches its Enabled
                ' flag.
                Dim Frm1PetfinderValidation = New Frm1PetfinderValidation
                Frm1PetfinderValidation.Show()

            Case "Frm1SpayNeuterReminders"

                Dim Frm1SpayNeuterReminders = New Frm1SpayNeuterReminders
                Frm1SpayNeuterReminders.Show()

            Case "Frm1Diary"

                Dim Frm1Diary = New Frm1Diary
                Frm1Diary.Show()
            ' Frm1Diary has a Case in backNav, but Frm1DiaryEntry does not.
            Case "Frm1DiaryEntry"

                Dim Frm1DiaryEntry = New Frm1DiaryEntry
                Frm1DiaryEntry.Show()
            ' An unlisted or misspelt name opens nothing and raises no exception. The user only
            ' sees the message box.
            Case Else
                ' MessageBox.Show is modal, so formToOpen, and forwardNav above it, return only
                ' after the box is dismissed. Worked case: formToOpen("Frm1Adoptions") matches no
                ' label and ends here. The message does not name the requested screen, so finding
                ' the failing name means checking the caller's argument.
                MessageBox.Show("Navigation Error")
        End Select
    End Sub

    ''' <summary>
    ''' Going back acts only when g_message holds text. When it is empty, this does nothing: no form
    ''' is closed and none is opened.
    ''' </summary>
    Public Sub backwardNav()
        ' Len gives 0 for an empty string and also for Nothing, so an unset g_message is treated
        ' the same as an empty one.
        If Len(g_message) > 0 Then
            ' Searches the open forms for the one whose Name equals g_requestingForm. If none
            ' matches, the loop ends without closing or opening anything.
            For Each frm In My.Application.OpenForms
                ' frm has no declared type, so Name is read late-bound. Worked case: with
                ' g_message non-empty, g_requestingForm = "Frm1Donations" and that form open, it
                ' is closed here and backNav builds a fresh Frm1Donations. The value of
                ' g_requestingForm is not cleared by this method.
                If frm.Name = g_requestingForm Then
                    ' The matching form is closed before backNav runs. If backNav then has no Case
                    ' for this name, the screen is already gone and only the error message
                    ' appears.
                    frm.Close()

                    ' Passes g_requestingForm, the same name that was just closed. The screen that
                    ' opens is a new instance of that form, not one that was already open.
                    backNav(g_requestingForm)

                    ' Closing a form removes it from OpenForms while the For Each is still walking
                    ' that collection. Leaving the loop straight away stops the enumerator from
                    ' advancing over a changed collection, and it also ensures only the first
                    ' matching form is handled.
                    Exit For
                End If
            Next
        End If


    End Sub
    ''' <summary>
    ''' Opens a new instance of the named screen for the back path. It does not look among the open
    ''' forms first, so an existing copy of the same screen stays open alongside the new one. Its
    ''' Case list is shorter than the one in formToOpen, and any name missing here ends in the error
    ''' message.
    ''' </summary>
    Public Sub backNav(g_toForm)
        ' When adding a screen that can be returned to, give it a Case here as well as in
        ' formToOpen.
        Select Case g_toForm
            ' This Select works like the one in formToOpen. Labels are tried from the top and only
            ' the first match runs. The untyped parameter is compared late-bound, so Nothing or an
            ' unlisted name falls to Case Else.
            Case "Frm1Login"
                Dim frmLogin = New Frm1Login
                frmLogin.Show()
            Case "Frm1AutoCompletes"

                Dim Frm1AutoCompletes = New Frm1AutoCompletes
                Frm1AutoCompletes.Show()

            ' The local is named Frm1Home and hides the form's default instance within this Case,
            ' whereas formToOpen names it frmHome. In both, Show is called on the instance just
            ' created.
            Case "Frm1Home"
                Dim Frm1Home = New Frm1Home
                Frm1Home.Show()
            Case "Frm1History"
                Dim Frm1History = New Frm1History
                Frm1History.Show()
            ' Only this Case sets g_populationControl. forwardNav to "Frm1Animals" goes through
            ' formToOpen, which builds the form without touching that global. On that path the
            ' form's first load sees whatever value the global already holds.
            Case "Frm1Animals"
                ' This global is set before the form is constructed and shown. That way, anything
                ' Frm1Animals reads during construction or loading already sees True. Setting it
                ' after Show would come too late for that first load.
                g_populationControl = True
                Dim Frm1Animals As New Frm1Animals
                Frm1Animals.Show()
            Case "Frm1Animal"
                Dim Frm1Animal As New Frm1Animal
                Frm1Animal.Show()
            Case "Frm1AnimalTypes"
                Dim Frm1AnimalTypes As New Frm1AnimalTypes
                Frm1AnimalTypes.Show()
            Case "Frm1HealthNotes"
                Dim Frm1HealthNotes As New Frm1HealthNotes
                Frm1HealthNotes.Show()
            Case "Frm1AnimalType"
                Dim Frm1AnimalType As New Frm1AnimalType
                Frm1AnimalType.Show()
            Case "Frm1AnimalSpecies"
                Dim frmAnimalSpecies = New Frm1AnimalSpecies
                frmAnimalSpecies.Show()
            Case "Frm1AnimalSpecie"
                Dim Frm1AnimalSpecie = New Frm1AnimalSpecie
                Frm1AnimalSpecie.Show()
            Case "Frm1AcquisitionWays"
                Dim Frm1AcquisitionWays = New Frm1AcquisitionWays
                Frm1AcquisitionWays.Show()
            Case "Frm1VaccinationTypes"
                Dim Frm1VaccinationTypes = New Frm1VaccinationTypes
                Frm1VaccinationTypes.Show()
            Case "Frm1HealthProcedures"
                Dim Frm1HealthProcedures = New Frm1HealthProcedures
                Frm1HealthProcedures.Show()
            Case "Frm1VolunteerActivities"
                Dim Frm1VolunteerActivities = New Frm1VolunteerActivities
                Frm1VolunteerActivities.Show()
            Case "Frm1AnimalSearch"
                Dim Frm1AnimalSearch = New Frm1AnimalSearch
                Frm1AnimalSearch.Show()
            Case "Frm1MilestoneQuery"
                Dim Frm1MilestoneQuery As New Frm1MilestoneQuery
                Frm1MilestoneQuery.Show()
            Case "Frm1RescueGroups"
                Dim Frm1RescueGroups = New Frm1RescueGroups
                Frm1RescueGroups.Show()
            ' formToOpen shows this form without the Enabled step below, so the adjustment applies
            ' only when the screen is reached through backNav.
            Case "Frm1RescueGroupsValidation"
                ' The instance is new, yet its Enabled flag is still checked. Whatever the form's
                ' own construction did to that flag, it is made True before the screen is shown,
                ' so the user can work with it.
                Dim Frm1RescueGroupsValidation = New Frm1RescueGroupsValidation
                ' Enabled is written only when it is False, so a form that is already enabled is
                ' left untouched.
                If Frm1RescueGroupsValidation.Enabled = False Then
                    Frm1RescueGroupsValidation.Enabled = True
                End If
                Frm1RescueGroupsValidation.Show()
            Case "Frm1Donations"
                Dim Frm1Donations = New Frm1Donations
                Frm1Donations.Show()
            Case "Frm1PCODonations"
                Dim Frm1PCODonations = New Frm1PCODonations
                Frm1PCODonations.Show()
            Case "Frm1DonationQuery"
                Dim Frm1DonationQuery = New Frm1DonationQuery
                Frm1DonationQuery.Show()
            Case "Frm1DonationSearch"
                Dim Frm1DonationSearch = New Frm1DonationSearch
                Frm1DonationSearch.Show()
            Case "Frm1Volunteers"
                Dim Frm1Volunteers = New Frm1Volunteers
                Frm1Volunteers.Show()
            Case "Frm1DeletePerson"
                Dim Frm1DeletePerson = New Frm1DeletePerson
                Frm1DeletePerson.Show()
            Case "Frm1ThankYous"
                Dim Frm1ThankYous = New Frm1ThankYous
                Frm1ThankYous.Show()
            Case "Frm1Vaccinations"
                Dim Frm1Vaccinations = New Frm1Vaccinations
                Frm1Vaccinations.Show()
            Case "Frm1Vaccines"
                Dim Frm1Vaccines = New Frm1Vaccines
                Frm1Vaccines.Show()
            Case "Frm1SOAPs"
                Dim Frm1SOAPs = New Frm1SOAPs
                Frm1SOAPs.Show()
            Case "Frm1Procedures"
                Dim Frm1Procedures = New Frm1Procedures
                Frm1Procedures.Show()
            Case "Frm1Milestones"
                Dim Frm1Milestones = New Frm1Milestones
                Frm1Milestones.Show()
            Case "Frm1Medicines"
                Dim Frm1Medicines = New Frm1Medicines
                Frm1Medicines.Show()
            Case "Frm1Prescriptions"
                Dim Frm1Prescriptions = New Frm1Prescriptions
                Frm1Prescriptions.Show()
            Case "Frm1Meds"
                Dim Frm1Meds = New Frm1Meds
                Frm1Meds.Show()
            Case "Frm1MedReminders"
                Dim Frm1MedReminders = New Frm1MedReminders
                Frm1MedReminders.Show()
            Case "Frm1People"
                Dim Frm1People = New Frm1People
                Frm1People.Show()
            Case "Frm1ReminderList"
                Dim Frm1ReminderList = New Frm1ReminderList
                Frm1ReminderList.Show()
            Case "Frm1SetVaccReminders"
                Dim Frm1SetVaccReminders = New Frm1SetVaccReminders
                Frm1SetVaccReminders.Show()

            Case "Frm1SetProcReminders"
                Dim Frm1SetProcReminders = New Frm1SetProcReminders
                Frm1SetProcReminders.Show()
            Case "Frm1SingleProcReminder"
                Dim Frm1SingleProcReminder = New Frm1SingleProcReminder
                Frm1SingleProcReminder.Show()
            Case "Frm1MailLists"
                Dim Frm1MailLists = New Frm1MailLists
                Frm1MailLists.Show()
            Case "Frm1MilestoneDetail"
                Dim Frm1MilestoneDetail = New Frm1MilestoneDetail
                Frm1MilestoneDetail.Show()
            Case "Frm1NewMilestone"
                Dim Frm1NewMilestone = New Frm1NewMilestone
                Frm1NewMilestone.Show()
                ' Exit Sub here has the same effect as reaching End Select, since nothing follows
                ' the Select in this method.
                Exit Sub
            ' From here down every Case ends with Exit Sub, and most earlier ones do not. A Case
            ' added anywhere in this Select behaves the same either way.
            Case "Frm1MilestoneSearch"
                Dim Frm1MilestoneSearch = New Frm1MilestoneSearch
                Frm1MilestoneSearch.Show()
                Exit Sub
            Case "Frm1EditIntake"
                Dim Frm1EditIntake = New Frm1EditIntake
                Frm1EditIntake.Show()
                Exit Sub
            Case "Frm1HealthHistory"
                Dim Frm1HealthHistory = New Frm1HealthHistory
                Frm1HealthHistory.Show()
                Exit Sub
            Case "Frm1SOAP"
                Dim Frm1SOAP = New Frm1SOAP
                Frm1SOAP.Show()
                Exit Sub
            Case "Frm1HealthQuery"
                Dim Frm1HealthQuery = New Frm1HealthQuery
                Frm1HealthQuery.Show()
                Exit Sub
            Case "Frm1SearchesQueriesReports"
                Dim Frm1SearchesQueriesReports = New Frm1SearchesQueriesReports
                Frm1SearchesQueriesReports.Show()
                Exit Sub
            Case "Frm1Users"
                Dim Frm1Users = New Frm1Users
                Frm1Users.Show()
                Exit Sub
            Case "Frm1ClinicsVets"
                Dim Frm1ClinicsVets = New Frm1ClinicsVets
                Frm1ClinicsVets.Show()
                Exit Sub
            Case "Frm1Behaviors"
                Dim Frm1Behaviors = New Frm1Behaviors
                Frm1Behaviors.Show()
                Exit Sub
            Case "Frm1SingleAnimalBehaviors"
                Dim Frm1SingleAnimalBehaviors = New Frm1SingleAnimalBehaviors
                Frm1SingleAnimalBehaviors.Show()
                Exit Sub
            Case "Frm1Preferences"
                Dim Frm1Preferences = New Frm1Preferences
                Frm1Preferences.Show()
                Exit Sub
            Case "Frm1Memberships"
                Dim Frm1Memberships = New Frm1Memberships
                Frm1Memberships.Show()
                Exit Sub
            Case "Frm1Membership"

                Dim Frm1Membership = New Frm1Membership
                Frm1Membership.Show()
                Exit Sub
            Case "Frm1PCOMemberships"
                Dim Frm1PCOMemberships = New Frm1PCOMemberships
                Frm1PCOMemberships.Show()
                Exit Sub
            Case "Frm1MembershipTypes"

                Dim Frm1MembershipTypes = New Frm1MembershipTypes
                Frm1MembershipTypes.Show()
                Exit Sub
            Case "Frm1MembershipType"
                Dim Frm1MembershipType = New Frm1MembershipType
                Frm1MembershipType.Show()
                Exit Sub
            Case "Frm1MembershipQuery"
                Dim Frm1MembershipQuery = New Frm1MembershipQuery
                Frm1MembershipQuery.Show()
                Exit Sub
            Case "Frm1MembershipSearch"
                Dim Frm1MembershipSearch = New Frm1MembershipSearch
                Frm1MembershipSearch.Show()
                Exit Sub
            Case "Frm1Events"
                Dim Frm1Events = New Frm1Events
                Frm1Events.Show()
                Exit Sub
            Case "Frm1EventPersonnel"
                Dim Frm1EventPersonnel = New Frm1EventPersonnel
                Frm1EventPersonnel.Show()
                Exit Sub
            Case "Frm1EventPersonnelSearch"
                Dim Frm1EventPersonnelSearch = New Frm1EventPersonnelSearch
                Frm1EventPersonnelSearch.Show()
                Exit Sub
            Case "Frm1EventQuery"
                Dim Frm1EventQuery = New Frm1EventQuery
                Frm1EventQuery.Show()
                Exit Sub
            Case "Frm1PeopleSearch"
                Dim Frm1PeopleSearch = New Frm1PeopleSearch
                Frm1PeopleSearch.Show()
                Exit Sub
            Case "Frm1Backups"
                Dim Frm1Backups = New Frm1Backups
                Frm1Backups.Show()
                Exit Sub
            Case "Frm1RescueInfo"
                Dim Frm1RescueInfo = New Frm1RescueInfo
                Frm1RescueInfo.Show()
                Exit Sub
            Case "Frm1Attachments"
                Dim Frm1Attachments = New Frm1Attachments
                Frm1Attachments.Show()
                Exit Sub
            Case "Frm1AuctionItems"
                Dim Frm1AuctionItems = New Frm1AuctionItems
                Frm1AuctionItems.Show()
                Exit Sub
            Case "Frm1RaffleItems"
                Dim Frm1RaffleItems = New Frm1RaffleItems
                Frm1RaffleItems.Show()
                Exit Sub
            Case "Frm1GroupMembers"
                Dim Frm1GroupMembers = New Frm1GroupMembers
                Frm1GroupMembers.Show()
                Exit Sub
            Case "Frm1GroupMembersSearch"
                Dim Frm1GroupMembersSearch = New Frm1GroupMembersSearch
                Frm1GroupMembersSearch.Show()
                Exit Sub
            Case "Frm1AddGroupMember"
                Dim Frm1AddGroupMember = New Frm1AddGroupMember
                Frm1AddGroupMember.Show()
                Exit Sub
            Case "Frm1Groups"
                Dim Frm1Groups = New Frm1Groups
                Frm1Groups.Show()
                Exit Sub
            Case "Frm1GroupMembershipHistory"
                Dim Frm1GroupMembershipHistory = New Frm1GroupMembershipHistory
                Frm1GroupMembershipHistory.Show()
                Exit Sub
            Case "Frm1CurrentFostersQuery"
                Dim Frm1CurrentFostersQuery = New Frm1CurrentFostersQuery
                Frm1CurrentFostersQuery.Show()
                Exit Sub
            Case "Frm1HealthSearch"
                Dim Frm1HealthSearch = New Frm1HealthSearch
                Frm1HealthSearch.Show()
                Exit Sub
            Case "Frm1EventConnection"
                Dim Frm1EventConnection = New Frm1EventConnection
                Frm1EventConnection.Show()
                Exit Sub
            ' "Frm1SpayNeuterVoucher" is also a label in formToOpen. On both paths it is built
            ' fresh, but only forwardNav first looks for an open copy.
            Case "Frm1SpayNeuterVoucher"
                Dim Frm1SpayNeuterVoucher = New Frm1SpayNeuterVoucher
                Frm1SpayNeuterVoucher.Show()
                Exit Sub
            Case "Frm1VoucherSearch"
                Dim Frm1VoucherSearch = New Frm1VoucherSearch
                Frm1VoucherSearch.Show()
                Exit Sub
            Case "Frm1VoucherQuery"
                Dim Frm1VoucherQuery = New Frm1VoucherQuery
                Frm1VoucherQuery.Show()
                Exit Sub
            Case "Frm1Voucher"
                Dim Frm1Voucher = New Frm1Voucher
                Frm1Voucher.Show()
                Exit Sub
            ' Here the constructor call has no parentheses, while formToOpen writes New
            ' frm1PetSites(). Both forms call the same parameterless constructor.
            Case "Frm1PetSites"
                Dim frmPetSites = New frm1PetSites
                frmPetSites.Show()
                Exit Sub
            Case "Frm1Petfinder"
                Dim frmPetfinder = New frm1Petfinder
                frmPetfinder.Show()
                Exit Sub
            Case "Frm1PetfinderValidation"
                Dim Frm1PetfinderValidation = New Frm1PetfinderValidation
                Frm1PetfinderValidation.Show()
                Exit Sub

            Case "Frm1SpayNeuterReminders"
                Dim Frm1SpayNeuterReminders = New Frm1SpayNeuterReminders
                Frm1SpayNeuterReminders.Show()
                Exit Sub
            ' Frm1Diary is the last named Case. Frm1DiaryEntry and many other formToOpen screens
            ' have no label here.
            Case "Frm1Diary"
                Dim Frm1Diary = New Frm1Diary
                Frm1Diary.Show()
                Exit Sub

            ' A name with no Case leaves no screen open from this call. If it came through
            ' backwardNav, the requesting form has already been closed by this point.
            Case Else


                ' MessageBox.Show is modal, so backNav and backwardNav return only after the box
                ' is dismissed. The text names no screen, so the name that failed is the g_toForm
                ' argument.
                MessageBox.Show("Navigation Error")

        End Select

    End Sub
End Module
