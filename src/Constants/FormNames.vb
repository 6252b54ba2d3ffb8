' Maps symbolic constant names to the exact string names of the application's forms, so code can
' refer to a form by constant instead of repeating a literal. All entries except the last two are
' Public Const String values; the last two are Shared properties, read at run time. The class
' holds no logic and no instance state. Nothing in it enforces that values are unique or follow
' one naming pattern.
Namespace Constants
''' <summary>
''' Const values are copied into the calling code when it is compiled, so a changed value here takes
''' effect in another assembly only after that assembly is rebuilt.
''' </summary>
Public Class FormNames
    ''' <summary>
    ''' Values follow no single prefix: most start with "Frm1" and others with "frm". Under Visual
    ''' Basic's default binary string comparison, case matters, so each value must match its target
    ''' name exactly as written.
    ''' </summary>
    Public Const FRM_SURRENDER As String = "Frm1Surrender"
    Public Const FRM_EXPRESS_ANIMAL_ENTRY As String = "Frm1ExpressAnimalEntry"
    Public Const FRM_ADD_MULTIPLE_SEA_TURTLES As String = "Frm1AddMultipleSeaTurtles"
    ''' <summary>
    ''' Uses the lower-case "frm" prefix, unlike the "Frm1" entries around it; keep the spelling
    ''' exactly as written.
    ''' </summary>
    Public Const FRM_ADD_PEOPLE As String = "frmAddPeople"
    Public Const FRM_EXPRESS_PEOPLE_ENTRY As String = "Frm1ExpressPeopleEntry"
    Public Const FRM_MULTIPLE_PCO_ENTRY As String = "Frm1MultiplePCOEntry"
    Public Const FRM_PEOPLE_MILESTONE_DETAIL As String = "Frm1PeopleMilestoneDetail"
    Public Const FRM_RETURN As String = "Frm1Return"
    Public Const FRM_SPAY_NEUTER As String = "Frm1SpayNeuter"
    Public Const FRM_ADOPTION As String = "Frm1Adoption"
    Public Const FRM_FOSTER As String = "Frm1Foster"
    Public Const FRM_CURRENT_FOSTERS_QUERY As String = "Frm1CurrentFostersQuery"
    ''' <summary>
    ''' FRM_ADHOCS and FRM_ADHOCS2 differ in more than the trailing digit: this one has an
    ''' upper-case H ("AdHocs"), the next a lower-case one ("Adhocs2").
    ''' </summary>
    Public Const FRM_ADHOCS As String = "frmAdHocs"
    Public Const FRM_ADHOCS2 As String = "frmAdhocs2"
    Public Const FRM_ANIMAL_CONTROL As String = "frmAnimalControl"                     'Animal Control Record
    ''' <summary>
    ''' The value differs from FRM_ANIMAL_CONTROL's only by the trailing "s", but the two are
    ''' separate strings and never compare equal.
    ''' </summary>
    Public Const FRM_ANIMAL_CONTROLS As String = "frmAnimalControls"
    Public Const FRM_ANIMAL_HEALTH_REPORT As String = "Frm1AnimalHealthReport"
    Public Const FRM_ANIMAL_REPORT As String = "frmAnimalReport"
    Public Const FRM_ANIMALS As String = "Frm1Animals"
    Public Const FRM_ANIMAL_SEARCH As String = "Frm1AnimalSearch"
    Public Const FRM_ANIMAL_TYPES As String = "Frm1AnimalTypes"
    Public Const FRM_ANIMAL_TYPE_SELECT As String = "frmAnimalTypeSelect"
    Public Const FRM_AUTO_COMPLETE As String = "Frm1AutoComplete"
    Public Const FRM_AUTO_COMPLETES As String = "Frm1AutoCompletes"
    Public Const FRM_BACKUPS As String = "frmBackups"
    Public Const FRM_BEHAVIOR As String = "frmBehavior"
    Public Const FRM_BEHAVIORS As String = "frmBehaviors"
    Public Const FRM_CLINIC As String = "frmClinic"                                    'used in Utilities only
    Public Const FRM_CLINICS_VETS As String = "Frm1ClinicsVets"
    Public Const FRM_COLORS As String = "frmColors"
    Public Const FRM_COLOR_CHOICE As String = "frmColorChoice"
    Public Const FRM_CONVERSION_PROGRAMS As String = "frmConversionPrograms"
    ''' <summary>
    ''' FRM_PEOPLE ("Frm1People") and FRM_PERSON ("frmPerson") differ in prefix as well as in
    ''' wording, so neither can be derived from the other.
    ''' </summary>
    Public Const FRM_PEOPLE As String = "Frm1People"
    Public Const FRM_PERSON As String = "frmPerson"
    Public Const FRM_DELETE_PERSON As String = "frmDeletePerson"
    Public Const FRM_DONATION As String = "Frm1Donation"
    Public Const FRM_DONATIONS As String = "Frm1Donations"
    Public Const FRM_DONATION_QUERY As String = "Frm1DonationQuery"
    Public Const FRM_DONATION_SEARCH As String = "Frm1DonationSearch"
    Public Const FRM_EDIT_ANIMAL As String = "Frm1EditAnimal"
    Public Const FRM_EDIT_BEHAVIOR As String = "Frm1EditBehavior"
    Public Const FRM_EDIT_INTAKE As String = "Frm1EditIntake"
    Public Const FRM_HEALTH_CHRONOLOGY As String = "frmHealthChronology"
    Public Const FRM_HEALTH_ENTRIES_BY_DATE As String = "frmHealthEntriesByDate"         'Health Chronology Report
    ''' <summary>
    ''' The value "frmExpressHealthInfoEntry" does not repeat the constant's wording, so look for
    ''' the value itself when tracing where this string is matched.
    ''' </summary>
    Public Const FRM_HEALTH_INFO_LOAD As String = "frmExpressHealthInfoEntry"
    Public Const FRM_HEALTH_NOTE As String = "frmHealthNote"
    Public Const FRM_HOME As String = "Frm1Home"
    ''' <summary>
    ''' Holds "Frm1HealthHistory", which contains neither "Error" nor "Correction". FRM_HISTORY
    ''' further down holds the separate value "Frm1History".
    ''' </summary>
    Public Const FRM_HEALTH_ERROR_CORRECTION As String = "Frm1HealthHistory"
    Public Const FRM_LOGIN As String = "Frm1Login"
    Public Const FRM_MAILING_LIST As String = "Frm1MailingList"
    Public Const FRM_MAIL_LISTS As String = "Frm1MailLists"
    Public Const FRM_MEDICINE As String = "Frm1Medicine"
    Public Const FRM_MEDICINES As String = "Frm1Medicines"
    Public Const FRM_MED_REMINDERS As String = "Frm1MedReminders"
    Public Const FRM_PRESCRIPTION As String = "Frm1Prescription"
    Public Const FRM_MED_SCHEDULE As String = "Frm1MedSchedule"
    Public Const FRM_MEMBERSHIP As String = "Frm1Membership"
    Public Const FRM_MEMBERSHIP_QUERY As String = "Frm1MembershipQuery"
    Public Const FRM_MILESTONE_DETAIL As String = "Frm1MilestoneDetail"                'differs from Peoplemilestone detail
    Public Const FRM_MILESTONE_QUERY As String = "Frm1MilestoneQuery"
    Public Const FRM_MILESTONES As String = "Frm1Milestones"
    Public Const FRM_MILESTONE_SEARCH As String = "Frm1MilestoneSearch"
    Public Const FRM_MULTIPLE_ANIMAL_BEHAVIORS As String = "Frm1MultipleAnimalBehaviors"
    Public Const FRM_ANIMAL As String = "Frm1Animal"                               'this form contains a tab for behaviors
    Public Const FRM_NEW_INTAKE As String = "Frm1NewIntake"
    Public Const FRM_NEW_MILESTONE As String = "Frm1NewMilestone"
    Public Const FRM_NEW_RESCUE As String = "Frm1NewRescue"
    Public Const FRM_NEW_SEA_TURTLE As String = "Frm1NewSeaTurtle"
    Public Const FRM_PASSWORD_CHANGE As String = "Frm1PasswordChange"
    Public Const FRM_PETFINDER As String = "Frm1Petfinder"
    Public Const FRM_PETFINDER_REQUIREMENTS As String = "Frm1PetfinderRequirements"
    Public Const FRM_PETFINDER_VALIDATION As String = "Frm1PetfinderValidation"
    Public Const FRM_ATTACHMENTS As String = "Frm1Attachments"
    ''' <summary>
    ''' Holds the same string as FRM_SINGLE_PROCEDURE ("Frm1SingleProcedure"), so the two constants
    ''' compare equal and name the same form. Editing one without the other makes them stop
    ''' matching.
    ''' </summary>
    Public Const FRM_PROCEDURE As String = "Frm1SingleProcedure"
    Public Const FRM_SINGLE_PROCEDURE As String = "Frm1SingleProcedure"
    Public Const FRM_PROFILE As String = "Frm1Profile"
    Public Const FRM_HISTORY As String = "Frm1History"
    Public Const FRM_SET_VACC_REMINDERS As String = "Frm1SetVaccReminders"
    Public Const FRM_SET_PROC_REMINDERS As String = "Frm1SetProcReminders"
    Public Const FRM_REMINDER_LIST As String = "Frm1ReminderList"
    Public Const FRM_REMINDER_REPORT As String = "Frm1ReminderReport"
    Public Const FRM_SEA_TURTLE_INTAKE As String = "Frm1SeaTurtleIntake"
    Public Const FRM_RESCUE As String = "Frm1Rescue"
    Public Const FRM_RESCUES As String = "Frm1Rescues"
    Public Const FRM_RESCUE_ARTIFACT_ENTRY As String = "Frm1RescueArtifactEntry"
    Public Const FRM_RESCUE_ARTIFACTS As String = "Frm1RescueArtifacts"
    Public Const FRM_RESCUE_INFO As String = "Frm1RescueInfo"
    Public Const FRM_SINGLE_ANIMAL_BEHAVIORS As String = "Frm1SingleAnimalBehaviors"
    Public Const FRM_SOAP As String = "Frm1SOAP"
    Public Const FRM_SPLASH As String = "Frm1Splash"
    Public Const FRM_THANK_YOUS As String = "Frm1ThankYous"
    Public Const FRM_USER As String = "Frm1User"
    Public Const FRM_USERS As String = "Frm1Users"
    Public Const FRM_UTILITIES As String = "Frm1Utilities"
    Public Const FRM_VACCINATIONS As String = "Frm1Vaccinations"
    Public Const FRM_VACCINE As String = "Frm1Vaccine"
    Public Const FRM_VACCINES As String = "Frm1Vaccines"
    Public Const FRM_VET As String = "Frm1Vet"
    Public Const FRM_VIEW_EDIT_DONATION As String = "Frm1ViewEditDonation"
    Public Const FRM_VIEW_PRESCRIPTION As String = "Frm1ViewPrescription"
    Public Const FRM_VIEW_RESCUE_CHRONOLOGY As String = "Frm1ViewRescueChronology"
    Public Const FRM_VOLUNTEER_ACTIVITIES As String = "Frm1VolunteerActivities"
    Public Const FRM_VOLUNTEER As String = "Frm1Volunteer"
    Public Const FRM_VOLUNTEER_REPORT As String = "Frm1VolunteerReport"
    Public Const FRM_VOLUNTEERS As String = "Frm1Volunteers"
    Public Const FRM_PET_SITES As String = "Frm1PetSites"
    Public Const FRM_EVENTS As String = "Frm1Events"
    Public Const FRM_EVENT As String = "Frm1Event"
    Public Const FRM_EVENT_PERSONNEL As String = "Frm1EventPersonnel"
    Public Const FRM_EVENT_PERSONNEL_SEARCH As String = "Frm1EventPersonnelSearch"
    Public Const FRM_EVENT_DONATION As String = "Frm1EventDonation"
    Public Const FRM_EVENT_ATTENDEE As String = "Frm1EventAttendee"
    Public Const FRM_EVENT_OTHER As String = "Frm1EventOther"
    ''' <summary>
    ''' The value writes "SponsorShip" with an upper-case S in the middle; match that casing
    ''' exactly.
    ''' </summary>
    Public Const FRM_EVENT_SPONSORSHIP_LEVELS As String = "Frm1EventSponsorShipLevels"
    Public Const FRM_EVENT_QUERY As String = "Frm1EventQuery"
    Public Const FRM_EVENT_CONNECTION As String = "Frm1EventConnection"
    Public Const FRM_MEMBERSHIP_TYPES As String = "Frm1MembershipTypes"
    Public Const FRM_MEMBERSHIP_TYPE As String = "Frm1MembershipType"
    Public Const FRM_MEMBERSHIP_DETAILS As String = "Frm1MembershipDetails"
    Public Const FRM_MEMBERSHIP_SEARCH As String = "Frm1MembershipSearch"
    Public Const FRM_ATTACHMENT As String = "Frm1Attachment"
    Public Const FRM_MEMBERSHIPS As String = "Frm1Memberships"
    Public Const FRM_CLOUD_ADHOCS As String = "Frm1CloudAdhocs"
    Public Const FRM_ANIMAL_ORG_SEARCHES As String = "Frm1AnimalOrgSearches"
    Public Const FRM_PEOPLE_SEARCH As String = "Frm1PeopleSearch"
    Public Const FRM_AUTHORIZED_RESCUE As String = "Frm1AuthorizedRescue"
    Public Const FRM_LOOKING_FOR As String = "Frm1LookingFor"
    Public Const FRM_LOOKING_FORS As String = "Frm1LookingFors"
    Public Const FRM_EMAIL_LOOKING_FORS As String = "Frm1EmailLookingFors"
    Public Const FRM_EMAILS As String = "Frm1Emails"
    Public Const FRM_SENT_EMAIL As String = "Frm1SentEmail"
    Public Const FRM_EMAIL_TEMPLATES As String = "Frm1EmailTemplates"
    Public Const FRM_AUCTION_ITEMS As String = "Frm1AuctionItems"
    Public Const FRM_RAFFLE_ITEMS As String = "Frm1RaffleItems"
    Public Const FRM_GRANTS As String = "Frm1Grants"
    Public Const FRM_GRANT As String = "Frm1Grant"
    Public Const FRM_GRANTEE As String = "Frm1Grantee"
    Public Const FRM_GROUPS As String = "Frm1Groups"
    Public Const FRM_GROUP As String = "Frm1Group"
    Public Const FRM_GROUP_MEMBERS As String = "Frm1GroupMembers"
    Public Const FRM_ADD_GROUP_MEMBER As String = "Frm1AddGroupMember"
    Public Const FRM_GROUP_MEMBER As String = "Frm1GroupMember"
    Public Const FRM_GROUP_MEMBERS_SEARCH As String = "Frm1GroupMembersSearch"
    Public Const FRM_DEACTIVATE_GROUP_MEMBER As String = "Frm1DeactivateGroupMember"
    Public Const FRM_DEACTIVATE_GROUP As String = "Frm1DeactivateGroup"
    Public Const FRM_HEALTH_PROCEDURES As String = "Frm1HealthProcedures"
    Public Const FRM_ACQUISITION_WAYS As String = "Frm1AcquisitionWays"
    Public Const FRM_VACCINATION_TYPES As String = "Frm1VaccinationTypes"
    Public Const FRM_FEEDING As String = "Frm1Feeding"
    Public Const FRM_VOLUNTEER_INTERESTS As String = "Frm1VolunteerInterests"
    Public Const FRM_ANIMAL_SPECIES As String = "Frm1AnimalSpecies"
    Public Const FRM_ANIMAL_REPORT_PRIMER As String = "Frm1AnimalAnimalReportPrimer"
    ''' <summary>
    ''' A Shared read-write property rather than a Const, so its value is read at run time and any
    ''' code can reassign it. It also cannot appear where Visual Basic requires a constant
    ''' expression, such as another Const declaration or an attribute argument.
    ''' </summary>
    Public Shared Property FRM_SEARCHES As String = "Frm1Searches"
    ''' <summary>
    ''' Like FRM_SEARCHES, this is Shared state rather than per-instance state. An assignment
    ''' changes the value seen by every later reader, and it starts as "Frm1Queries" until something
    ''' assigns it.
    ''' </summary>
    Public Shared Property FRM_QUERIES As String = "Frm1Queries"
End Class
End Namespace
