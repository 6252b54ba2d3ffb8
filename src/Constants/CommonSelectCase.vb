Namespace Constants
''' <summary>
''' Screen titles. Some texts repeat in CommonMessage, but A_ANIMAL_SEARCH differs: "Animal Search"
''' here, "Search Animals" there, so the two constants are not interchangeable.
''' </summary>
Public Class CommonSelectCase
    ''' <summary>
    ''' Titles are grouped by a short prefix for each area. Because these are Const values, each
    ''' caller gets its own copy of the text when it is compiled, so changing a title means
    ''' rebuilding the code that uses it.
    ''' </summary>
    Public Const U_ADD_NEW_USER As String = "Add New User"
    Public Const U_USER_DETAILS As String = "User Details"
    Public Const M_ADD_NEW_MEDICINE As String = "Add New Medicine"
    Public Const M_MEDICINE_DETAILS As String = "Medicine Details"
    Public Const AC_ADD_NEW_ANIMAL_CONTROL As String = "Add New Animal Control"
    Public Const AC_ANIMAL_CONTROL_DETAILS As String = "Animal Control Details"
    ''' <summary>
    ''' The AHR_ titles are short forms. AHR_VACCINATIONS is plural and does not equal
    ''' A_VACCINATION, and AHR_CHRONOLOGY does not equal A_HEALTH_CHRONOLOGY, so neither pair can be
    ''' swapped.
    ''' </summary>
    Public Const AHR_REMINDERS As String = "Reminders"
    Public Const AHR_VACCINATIONS As String = "Vaccinations"
    Public Const AHR_CHRONOLOGY As String = "Chronology"
    ''' <summary>
    ''' Health entry type labels; AHR_TYPE_PROCEDURE has the same text as
    ''' CommonMessage.AHP_PROCEDURE but is a separate constant.
    ''' </summary>
    Public Const AHR_TYPE_PROCEDURE As String = "Procedure"
    Public Const AHR_TYPE_NOTE As String = "Note"
    Public Const AHR_TYPE_PRESCRIPTION As String = "Prescription"
    ''' <summary>
    ''' Unlike the other type labels, this one is all upper case. Under VB's default binary string
    ''' comparison, a value written as "Soap" would not equal it.
    ''' </summary>
    Public Const AHR_TYPE_SOAP As String = "SOAP"
    Public Const A_ADD_NEW_ANIMAL As String = "Add New Animal"
    Public Const A_ANIMAL_DETAILS As String = "Animal Details"
    Public Const A_ASSIGN_BEHAVIORS As String = "Assign Behaviors"
    Public Const A_ANIMAL_MILESTONES As String = "Animal Milestones"
    Public Const A_ARTIFACTS As String = "Artifacts"
    Public Const A_ANIMAL_REPORT As String = "Animal Report"
    Public Const A_ANIMAL_SEARCH As String = "Animal Search"
    ''' <summary>
    ''' Milestone search and milestone query are two separate titles with different text.
    ''' </summary>
    Public Const A_MILESTONE_SEARCH As String = "Milestone Search"
    Public Const A_MILESTONE_QUERY As String = "Milestone Query"
    Public Const A_SINGLE_ANIMAL_BEHAVIORS As String = "Single Animal Behaviors"
    Public Const A_MULTIPLE_ANIMAL_BEHAVIORS As String = "Multiple Animal Behaviors"
    ''' <summary>
    ''' "Reminder List" is a different text from AHR_REMINDERS, A_MED_REMINDERS and A_SET_REMINDER,
    ''' so the four reminder titles never match each other.
    ''' </summary>
    Public Const A_REMINDER_LIST As String = "Reminder List"
    Public Const A_ANIMAL_HEALTH_REPORT As String = "Animal Health Report"
    Public Const A_HEALTH_ENTRIES_BY_DATE As String = "Health Entries By Date"
    Public Const A_EXPRESS_HEALTH_INFO_ENTRY As String = "Express Health Info Entry"
    Public Const A_HEALTH_NOTE As String = "Health Note"
    Public Const A_VACCINATION As String = "Vaccination"
    Public Const A_PROCEDURE_OR_TEST As String = "Procedure or Test"
    Public Const A_SET_REMINDER As String = "Set Reminder"
    Public Const A_MED_REMINDERS As String = "Med Reminders"
    Public Const A_PRESCRIBE_MEDS As String = "Prescribe Meds"
    Public Const A_ANIMAL_MEDICINE_SCHEDULE As String = "Animal Medicine Schedule"
    Public Const A_HEALTH_CHRONOLOGY As String = "Health Chronology"
    Public Const A_INDIVIDUAL_HEALTH_ENTRIES As String = "Individual Health Entries"
    Public Const A_NEW_SOAP_ENTRY As String = "New SOAP Entry"
    Public Const A_PET_SITES As String = "Pet Sites"
    ''' <summary>
    ''' These two express titles have no area prefix, unlike the titles around them and unlike
    ''' A_EXPRESS_HEALTH_INFO_ENTRY.
    ''' </summary>
    Public Const EXPRESS_ANIMAL_ENTRY As String = "Express Animal Entry"
    Public Const EXPRESS_PCO_ENTRY As String = "Express PCO Entry"
    Public Const B_ADD_NEW_BEHAVIOR As String = "Add New Behavior"
    Public Const B_BEHAVIOR_DETAILS As String = "Behavior Details"
    Public Const C_ADD_NEW_PCO As String = "Add New PCO"
    Public Const C_PCO_DETAILS As String = "PCO Details"
    ''' <summary>
    ''' The text is only "Profile", with no subject, so like AC_LOOKING_DETAILS it does not tell
    ''' screens apart by itself.
    ''' </summary>
    Public Const C_PROFILE As String = "Profile"
    Public Const C_ADD_NEW_VOUCHER As String = "Add New Voucher"
    Public Const C_VOUCHER_DETAILS As String = "Voucher Details"
    Public Const C_ADD_NEW_CLINIC As String = "Add New Clinic"
    Public Const C_CLINIC_DETAILS As String = "Clinic Details"
    Public Const C_ADD_NEW_VET As String = "Add New Vet"
    Public Const C_VET_DETAILS As String = "Vet Details"
    ''' <summary>
    ''' This uses the AC_ prefix of the animal control titles, but its text names a different
    ''' subject.
    ''' </summary>
    Public Const AC_ADD_NEW_LOOKING_FOR As String = "Add New Looking For"
    ''' <summary>
    ''' The text is only "Details", without the subject the other detail titles carry, so on its own
    ''' it does not tell screens apart.
    ''' </summary>
    Public Const AC_LOOKING_DETAILS As String = "Details"
    ''' <summary>
    ''' Send Email also sits under the AC_ prefix.
    ''' </summary>
    Public Const AC_SEND_EMAIL As String = "Send Email"
    Public Const RS_ADD_NEW_RESCUE As String = "Add New Rescue"
    Public Const RS_RESCUE_DETAILS As String = "Rescue Details"
    ''' <summary>
    ''' The add and detail titles for artifacts come last, apart from A_ARTIFACTS. The plural
    ''' "Artifacts" equals neither of them.
    ''' </summary>
    Public Const A_ADD_NEW_ARTIFACT As String = "Add New Artifact"
    Public Const A_ARTIFACT_DETAILS As String = "Artifact Details"
End Class
End Namespace
