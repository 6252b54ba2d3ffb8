' Pairs two separate sets of shared string constants: the error texts for voucher entry, and a
' long list of name strings whose values all start with dt and mostly mirror the constant name in
' camel case. Both classes hold only Const members, which are implicitly Shared, are read through
' the class name, and have their values copied into code compiled against them. Because some of
' the dt constants share a value, code that looks items up by these strings cannot tell those
' pairs apart.
Namespace Constants
''' <summary>
''' Its members carry a CVM_ERROR_ prefix rather than one drawn from the class name, so references
''' are found by searching for that prefix.
''' </summary>
Public Class VoucherValidationMessage
    Public Const CVM_ERROR_PLEASE_SELECT_A_PCO As String = "Please select a PCO"
    Public Const CVM_ERROR_YOU_MUST_ENTER_THE_PETS_NAME As String = "You must enter the pet's name"
    Public Const CVM_ERROR_YOU_MUST_INDICATE_CAT_OR_DOG As String = "You must indicate cat or dog"
    Public Const CVM_ERROR_YOU_MUST_INDICATE_MALE_OR_FEMALE As String = "You must indicate male or female"
    Public Const CVM_ERROR_YOU_MUST_ENTER_THE_FEE_RECEIVED As String = "You must enter the fee received"
    Public Const CVM_ERROR_YOU_MUST_ENTER_THE_VOUCHER_NUMBER As String = "You must enter the voucher number"
    Public Const CVM_ERROR_YOU_MUST_ENTER_THE_VOUCHER_AMOUNT As String = "You must enter the voucher amount"
    Public Const CVM_ERROR_YOU_MUST_ENTER_AN_AMOUNT As String = "You must enter an amount"
    ''' <summary>
    ''' This text and the fee text below match the AVM_ERROR_ versions word for word, yet each pair
    ''' is two independent constants.
    ''' </summary>
    Public Const CVM_ERROR_AMOUNT_IS_NOT_NUMERIC As String = "Amount is not numeric"
    Public Const CVM_ERROR_FEE_IS_NOT_NUMERIC As String = "Fee is not numeric"
    ''' <summary>
    ''' The three date texts describe an order: application received, then sent, then paid, with
    ''' paid no later than today. For example, received on the 1st, sent on the 3rd and paid on the
    ''' 5th fits all three.
    ''' </summary>
    Public Const CVM_ERROR_SENT_DATE_CANNOT_BE_BEFORE_APPLICATION_RECEIVED_DATE As String = "Sent date cannot be before application received date"
    Public Const CVM_ERROR_DATE_PAID_CANNOT_BE_BEFORE_SENT_DATE As String = "Date paid cannot be before sent date"
    Public Const CVM_ERROR_DATE_PAID_CANNOT_BE_IN_THE_FUTURE As String = "Date paid cannot be in the future"
    Public Const CVM_ERROR_YOU_HAVE_ENTERED_INVALID_CHARACTERS As String = "You have entered invalid characters"
    Public Const CVM_ERROR_YOU_MUST_ENTER_A_CLINIC As String = "You must enter a clinic"
    Public Const CVM_ERROR_YOU_MUST_ENTER_NOTES As String = "You must enter notes"
    Public Const CVM_ERROR_PLEASE_SELECT_A_VOUCHER As String = "Please select a voucher"
End Class

''' <summary>
''' Each constant holds one name string. Two constants with equal values always compare equal, so
''' sharing a value makes them the same name. The value text is not always the constant name in
''' camel case, so code should use the constant rather than rebuild the string.
''' </summary>
Public Class DtTableNames

    Public Const DT_ANIMAL_TYPES As String = "dtAnimalTypes"
    Public Const DT_ANIMAL_SPECIES As String = "dtAnimalSpecies"
    Public Const DT_ANIMAL_COLORS As String = "dtAnimalColors"
    Public Const DT_ANIMAL_COAT_LENGTHS As String = "dtAnimalCoatLengths"
    Public Const DT_ANIMAL_PATTERNS As String = "dtAnimalPatterns"
    Public Const DT_ACQUISITION_WAYS As String = "dtAcquisitionWays"
    Public Const DT_ANIMAL_NAMES As String = "dtAnimalNames"
    Public Const DT_ANIMALS_FOR_RETURN As String = "dtAnimalsForReturn"
    Public Const DT_ANIMAL_MILESTONES As String = "dtAnimalMilestones"
    Public Const DT_ANIMAL_MILESTONES_WITHOUT_NOTES As String = "dtAnimalMilestonesWithoutNotes"

    Public Const DT_ANIMAL_PROCEDURES As String = "dtAnimalProcedures"
    ''' <summary>
    ''' Singular and plural forms such as DT_ANIMAL_MILESTONE_REC and DT_ANIMAL_MILESTONE_RECS are
    ''' different strings, so picking the wrong one names a different item.
    ''' </summary>
    Public Const DT_ANIMAL_MILESTONE_REC As String = "dtAnimalMilestoneRec"
    Public Const DT_ANIMAL_MILESTONE_RECS As String = "dtAnimalMilestoneRecs"
    Public Const DT_MILESTONE_QUERY_RECS As String = "dtMilestoneQueryRecs"
    Public Const DT_MILESTONE_RECS_FOR_AN_ANIMAL As String = "dtMilestoneRecsForAnAnimal"
    Public Const DT_ANIMAL_INTAKE_RECORD As String = "dtAnimalIntakeRecord"

    Public Const DT_ANIMAL_HEALTH_RECORDS As String = "dtAnimalHealthRecords"
    ''' <summary>
    ''' DT__HEALTH_RECORDS, with a double underscore, and DT_HEALTH_RECORDS below both hold
    ''' dtHealthRecords, so either constant gives the same name.
    ''' </summary>
    Public Const DT__HEALTH_RECORDS As String = "dtHealthRecords"
    Public Const DT_HEALTH_RECORDS As String = "dtHealthRecords"
    Public Const DT_HEALTH_ENTRIES As String = "dtHealthEntries"
    Public Const DT_INDIVIDUAL_HEALTH_ENTRIES As String = "dtIndividualHealthEntries"
    Public Const DT_HEALTH_NOTES As String = "dtHealthNotes"
    Public Const DT_HEALTH_ENTRIES_BY_DATE As String = "dtHealthEntriesByDate"

    Public Const DT_VACCINE As String = "dtVaccine"
    Public Const DT_VACCINES As String = "dtVaccines"
    Public Const DT_VACCINE_KINDS As String = "dtVaccineKinds"
    Public Const DT_VACCINATION_TYPES As String = "dtVaccinationTypes"
    Public Const DT_VACCINATION_REMINDERS As String = "dtVaccinationReminders"
    Public Const DT_VACCINATION_RECORD As String = "dtVaccinationRecord"
    Public Const DT_VACCINATION_HISTORY As String = "dtVaccinationHistory"
    Public Const DT_LAST_VACCINATION As String = "dtLastVaccination"

    Public Const DT_REMINDER_RECORD As String = "dtReminderRecord"

    Public Const DT_PROCEDURES As String = "dtProcedures"
    Public Const DT_ANIMALS_PROCEDURES As String = "dtAnimalsProcedures"
    Public Const DT_PROCEDURE_REMINDERS As String = "dtProcedureReminders"

    Public Const DT_CLINICS As String = "dtClinics"
    Public Const DT_VETS As String = "dtVets"
    Public Const DT_VETS_BY_CLINIC As String = "dtVetsByClinic"
    Public Const DT_MED_REMINDERS As String = "dtMedReminders"
    Public Const DT_MEDS_SCHEDULE As String = "dtMedsSchedule"
    Public Const DT_MEDS_TAKEN As String = "dtMedsTaken"
    Public Const DT_MED As String = "dtMed"
    Public Const DT_PRESCRIPTION_RECORD As String = "dtPrescriptionRecord"
    Public Const DT_WEIGHT_HISTORY As String = "dtWeightHistory"
    ''' <summary>
    ''' SOAP stays upper case in dtSOAPRecord, dtNewestSOAPRecord and dtSOAPS. .NET string
    ''' comparison is case-sensitive by default, so a hand-typed dtSoapRecord would not match.
    ''' </summary>
    Public Const DT_SOAP_RECORD As String = "dtSOAPRecord"
    Public Const DT_NEWEST_SOAP_RECORD As String = "dtNewestSOAPRecord"
    Public Const DT_PRESCRIPTIONS As String = "dtPrescriptions"

    Public Const DT_SPECIES As String = "dtSpecies"

    Public Const DT_ANIMAL_INTAKE As String = "dtAnimalIntake"

    Public Const DT_USER As String = "dtUser"

    ''' <summary>
    ''' DT_ANIMALS and DT_ANIMAL differ only by a trailing s in their values, so a one-letter slip
    ''' selects a different name.
    ''' </summary>
    Public Const DT_ANIMALS As String = "dtAnimals"
    Public Const DT_ANIMAL As String = "dtAnimal"
    Public Const DT_LITTERS As String = "dtLitters"
    Public Const DT_USERS As String = "dtUsers"

    Public Const DT_PERSON As String = "dtPerson"
    ''' <summary>
    ''' DT_ADOPTED_AN_ANIMAL holds dtAdoptedAnAimal, so a string built by hand from the constant
    ''' name will not equal it.
    ''' </summary>
    Public Const DT_ADOPTED_AN_ANIMAL As String = "dtAdoptedAnAimal"
    Public Const DT_MADE_A_DONATION As String = "dtMadeADonation"
    ''' <summary>
    ''' DT_ADDED_TO_DATABASE holds dtAddedToDatabasen, ending in an n that its name lacks, so only
    ''' the constant reproduces the value exactly.
    ''' </summary>
    Public Const DT_ADDED_TO_DATABASE As String = "dtAddedToDatabasen"
    Public Const DT_PEOPLE As String = "dtPeople"
    Public Const DT_ANIMAL_RESCUES As String = "dtAnimalRescues"
    ''' <summary>
    ''' DT_PEOPLE_ON_MAIL_LIST and DT_MAIL_LIST both hold dtMailList and name the same item, while
    ''' DT_MAIL_LIST_REJECTS has its own value.
    ''' </summary>
    Public Const DT_PEOPLE_ON_MAIL_LIST As String = "dtMailList"
    Public Const DT_MAIL_LIST_REJECTS As String = "dtMailListRejects"
    Public Const DT_MAIL_LIST As String = "dtMailList"

    Public Const DT_DONATION As String = "dtDonation"
    Public Const DT_REGULAR_DONATIONS As String = "dtRegularDonations"
    Public Const DT_EVENT_DONATIONS As String = "dtEventDonations"

    Public Const DT_EXISTING_RECORD As String = "dtExistingRecord"

    Public Const DT_RESCUE As String = "dtRescue"
    Public Const DT_RESCUES As String = "dtRescues"

    Public Const DT_EVENTS As String = "dtEvents"

    Public Const DT_DONATIONS As String = "dtDonations"
    Public Const DT_REGULAR_DONATION_PENDING_THANK_YOUS As String = "dtRegularDonationPendingThankYous"
    Public Const DT_EVENT_DONATION_PENDING_THANK_YOUS As String = "dtEventDonationPendingThankYous"

    ''' <summary>
    ''' Same value as DT_ANIMAL_MILESTONES, so the two names can be swapped wherever only the string
    ''' is compared. DT_ANIMAL_MILESTONES_WITHOUT_NOTES stays separate.
    ''' </summary>
    Public Const DT_ANIMALMILESTONES As String = "dtAnimalMilestones"

    Public Const DT_CURRENT_MEMBER As String = "dtCurrentMember"

    ''' <summary>
    ''' DT_RECORDS, DT_RECS and DT_REC are three distinct strings even though their names suggest
    ''' the same thing.
    ''' </summary>
    Public Const DT_RECORDS As String = "dtRecords"

    Public Const DT_DONATION_RECORDS As String = "dtDonationRecords"

    Public Const DT_CITIES As String = "dtCities"

    Public Const DT_ANIMAL_RECORDS As String = "dtAnimalRecords"

    Public Const DT_EVENT As String = "dtEvent"

    ''' <summary>
    ''' DT_VOLUNTEERS and DT_VOLUNTEER both hold the singular dtVolunteer, so the plural name does
    ''' not give a plural value and the two cannot be told apart by value.
    ''' </summary>
    Public Const DT_VOLUNTEERS As String = "dtVolunteer"
    Public Const DT_VOLUNTEER As String = "dtVolunteer"

    Public Const DT_VOLUNTEER_INTERESTS As String = "dtVolunteerInterests"
    Public Const DT_VOLUNTEER_ACTIVITIES As String = "dtVolunteerActivities"

    ''' <summary>
    ''' DT_MILESTONE_RECS is distinct from DT_ANIMAL_MILESTONE_RECS, DT_MILESTONE_QUERY_RECS and
    ''' DT_MILESTONE_RECS_FOR_AN_ANIMAL; each is its own string.
    ''' </summary>
    Public Const DT_MILESTONE_RECS As String = "dtMilestoneRecs"

    Public Const DT_RECS As String = "dtRecs"

    Public Const DT_RESCUE_ARTIFACT As String = "dtRescueArtifact"
    Public Const DT_ARTIFACTS As String = "dtArtifacts"
    Public Const DT_ARTIFACT As String = "dtArtifact"

    ''' <summary>
    ''' The voucher names run from a search list to a set of records, a plural list and a single
    ''' voucher, each with its own value.
    ''' </summary>
    Public Const DT_VOUCHERS_FOR_SEARCH As String = "dtVouchersForSearch"
    Public Const DT_VOUCHER_RECORDS As String = "dtVoucherRecords"
    Public Const DT_VOUCHERS As String = "dtVouchers"
    Public Const DT_VOUCHER As String = "dtVoucher"

    Public Const DT_MEDICINE As String = "dtMedicine"
    Public Const DT_MEDICINES As String = "dtMedicines"
    Public Const DT_MEDS As String = "dtMeds"

    ''' <summary>
    ''' The value dtEventID keeps ID in upper case, so it must be matched with that casing.
    ''' </summary>
    Public Const DT_EVENT_ID As String = "dtEventID"
    Public Const DT_EVENT_SPONSORSHIP_LEVELS As String = "dtEventSponsorshipLevels"
    Public Const DT_EVENTS_PERSONNEL As String = "dtEventsPersonnel"
    Public Const DT_EVENT_SPONSORSHIP_LEVEL As String = "dtEventSponsorshipLevel"
    Public Const DT_EVENT_PERSONNEL_RECORD As String = "dtEventPersonnelRecord"
    Public Const DT_EVENT_PERSONNEL_RECORDS As String = "dtEventPersonnelRecords"
    Public Const DT_CITY As String = "dtCity"
    ''' <summary>
    ''' Event people are split by role (attendees, donors, volunteers, vendors, suppliers, auction
    ''' and prize winners, others, sponsored participants and sponsors), and every role has a
    ''' separate value.
    ''' </summary>
    Public Const DT_EVENT_ATTENDEES As String = "dtEventAttendees"
    Public Const DT_EVENT_DONORS As String = "dtEventDonors"
    Public Const DT_EVENT_VOLUNTEERS As String = "dtEventVolunteers"
    Public Const DT_EVENT_VENDORS As String = "dtEventVendors"
    Public Const DT_EVENT_SUPPLIERS As String = "dtEventSuppliers"
    Public Const DT_EVENT_AUCTION_WINNERS As String = "dtEventAuctionWinners"
    Public Const DT_EVENT_PRIZE_WINNERS As String = "dtEventPrizeWinners"
    Public Const DT_EVENT_OTHERS As String = "dtEventOthers"
    Public Const DT_EVENT_PERSONNEL_SEARCH_RECORDS As String = "dtEventPersonnelSearchRecords"
    Public Const DT_EVENT_SPONSORED_PARTICIPANTS As String = "dtEventSponsoredParticipants"
    Public Const DT_EVENT_SPONSORS As String = "dtEventSponsors"

    ''' <summary>
    ''' The membership names separate types from a single type and from detail, master, business,
    ''' query and search records, all with distinct values.
    ''' </summary>
    Public Const DT_MEMBERSHIP_TYPES As String = "dtMembershipTypes"
    Public Const DT_MEMBERSHIP_TYPE As String = "dtMembershipType"
    Public Const DT_MEMBERSHIP_DETAIL_RECORDS As String = "dtMembershipDetailRecords"
    Public Const DT_MEMBERSHIP_MASTER_RECORD As String = "dtMembershipMasterRecord"
    Public Const DT_MEMBER As String = "dtMember"
    Public Const DT_MEMBERSHIP_BUSINESS_RECORDS As String = "dtMembershipBusinessRecords"
    Public Const DT_MEMBERSHIP_QUERY_RECORDS As String = "dtMembershipQueryRecords"
    Public Const DT_MEMBERSHIP_SEARCH_RECORDS As String = "dtMembershipSearchRecords"

    Public Const DT_SELECT_ANIMAL As String = "dtSelectAnimal"

    ''' <summary>
    ''' DT_DUPS, DT_ADOPTIONS, DT_RECENT_ADDS and the rest of this group are unrelated names placed
    ''' together, each holding a unique string.
    ''' </summary>
    Public Const DT_SOAPS As String = "dtSOAPS"
    Public Const DT_DUPS As String = "dtDups"
    Public Const DT_ADOPTIONS As String = "dtAdoptions"
    Public Const DT_RECENT_ADDS As String = "dtRecentAdds"
    Public Const DT_SURRENDERS As String = "dtSurrenders"
    Public Const DT_INTAKES As String = "dtIntakes"
    Public Const DT_MILESTONES As String = "dtMilestones"
    Public Const DT_PARAGRAPHS As String = "dtParagraphs"
    Public Const DT_VACCINATIONS As String = "dtVaccinations"
    Public Const DT_DONATION_RECS As String = "dtDonationRecs"
    Public Const DT_PERSON_RECS As String = "dtPersonRecs"
    Public Const DT_ANIMAL_CONTROL As String = "dtAnimalControl"
    Public Const DT_ANIMAL_CONTROLS As String = "dtAnimalControls"
    Public Const DT_ANIMAL_CONTROL_EMAIL_ADDRESSES As String = "dtAnimalControlEmailAddresses"
    Public Const DT_RESCUE_EMAIL_ADDRESSES As String = "dtRescueEmailAddresses"
    Public Const DT_REMINDERS As String = "dtReminders"

    Public Const DT_SPAY_NEUTER_REMINDERS As String = "dtSpayNeuterReminders"

    Public Const DT_CHRONOLOGY As String = "dtChronology"
    Public Const DT_REC As String = "dtRec"
    Public Const DT_BEHAVIORS As String = "dtBehaviors"
    ''' <summary>
    ''' DT_BACKUPS and DT_BACKUP, like DT_BEHAVIORS and DT_BEHAVIOR, differ only by a trailing s.
    ''' </summary>
    Public Const DT_BACKUPS As String = "dtBackups"
    Public Const DT_BACKUP As String = "dtBackup"
    Public Const DT_ANIMAL_BEHAVIORS As String = "dtAnimalBehaviors"
    Public Const DT_ANIMAL_BEHAVIOR As String = "dtAnimalBehavior"
    Public Const DT_BEHAVIOR As String = "dtBehavior"
    Public Const DT_SINGLE_ANIMAL_BEHAVIORS As String = "dtSingleAnimalBehaviors"
    Public Const DT_CERTS_IN_PAST_YEAR As String = "dtCertsInPastYear"

    Public Const DT_CLINIC As String = "dtClinic"
    Public Const DT_VET_RECORDS As String = "dtVetRecords"


    Public Const DT_LOOKING_FOR As String = "dtLookingFor"
    Public Const DT_LOOKING_FORS As String = "dtLookingFors"

    Public Const DT_COMBO_RECS As String = "dtComboRecs"

    Public Const DT_EMAIL_TEMPLATE As String = "dtEmailTemplate"
    Public Const DT_SENT_EMAILS As String = "dtSentEmails"
    Public Const DT_SENT_EMAIL As String = "dtSentEmail"
    Public Const DT_AUCTION_RAFFLE_ITEMS As String = "dtAuctionRaffleItems"

    ''' <summary>
    ''' DT_GROUPS and DT_GROUP differ only by a trailing s, as do DT_GROUP_MEMBERS and
    ''' DT_GROUP_MEMBER below.
    ''' </summary>
    Public Const DT_GROUPS As String = "dtGroups"
    Public Const DT_GROUP As String = "dtGroup"

    Public Const DT_GROUP_MEMBERS As String = "dtGroupMembers"
    Public Const DT_GROUP_MEMBER As String = "dtGroupMember"
    Public Const DT_GROUP_MASTERS As String = "dtGroupMasters"
    Public Const DT_GROUP_MEMBER_HISTORY As String = "dtGroupMemberHistory"
    Public Const DT_GROUPS_FOR_PROFILE As String = "dtGroupsForProfile"
    Public Const DT_GROUP_MEMBER_DETAIL_RECORDS As String = "dtGroupMemberDetailRecords"
    Public Const DT_GROUP_MEMBER_MASTER_RECORD As String = "dtGroupMemberMasterRecord"
    Public Const DT_GROUP_MEMBER_SEARCH_RECORDS As String = "dtGroupMemberSearchRecords"
    ''' <summary>
    ''' The RescueGroups set has an animal record, a record, a pass/fail list, a new-animals list
    ''' and a records list. The Petfinder set that follows mirrors it without a pass/fail entry.
    ''' None of these values overlap.
    ''' </summary>
    Public Const DT_RESCUE_GROUPS_ANIMAL_RECORD As String = "dtRescueGroupsAnimalRecord"

    Public Const DT_RESCUE_GROUPS_RECORD As String = "dtRescueGroupsRecord"
    Public Const DT_PASS_FAILS As String = "dtPassFails"
    Public Const DT_NEW_ANIMALS_FOR_RESCUE_GROUPS As String = "dtNewAnimalsForRescueGroups"
    Public Const DT_RESCUE_GROUPS_RECORDS As String = "dtRescueGroupsRecords"

    Public Const DT_PETFINDER_ANIMAL_RECORD As String = "dtPetfinderAnimalRecord"

    Public Const DT_PETFINDER_RECORD As String = "dtPetfinderRecord"
    Public Const DT_NEW_ANIMALS_FOR_PETFINDER As String = "dtNewAnimalsForPetfinder"

    Public Const DT_PETFINDER_RECORDS As String = "dtPetfinderRecords"

    ''' <summary>
    ''' DT_ANIMAL_TABLE_INFO, like every entry here, is only a string. A new entry needs a value not
    ''' already in use unless it should match an existing one.
    ''' </summary>
    Public Const DT_ANIMAL_TABLE_INFO As String = "dtAnimalTableInfo"

    Public Const DT_CURRENT_FOSTERS As String = "dtCurrentFosters"
    Public Const DT_DIARY_RECORDS As String = "dtDiaryRecords"
End Class
End Namespace
