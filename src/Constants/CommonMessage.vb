' Shared texts for dialog messages, titles and status lines, plus fragments that callers join with
' names or counts, grouped by prefixes such as CM, A, AT, M, V or VIP. Most members are Const, so
' their text is compiled into every referencing assembly, and a change reaches another assembly
' only after it is rebuilt. Leading and trailing spaces in the fragments are part of the value and
' set the spacing of the joined text. The last block is Shared properties instead: one copy for
' the whole running program, assignable at run time and empty until set unless an initializer
' gives a value.
Namespace Constants
Public Class CommonMessage
    Public Const CM_IS_THIS_CORRECT As String = "Is this correct?"
    Public Const CM_PROCEED As String = "Proceed?"
    Public Const CM_DO_YOU_WANT_TO_SAVE_YOUR_CHANGES As String = "Do you want to save your changes?"
    Public Const CM_ARE_YOU_SURE_YOU_WANT_TO_DELETE_THIS_REMINDER As String = "Are you sure you want to delete this reminder?"
    Public Const CM_ARE_YOU_SURE As String = "Are you sure?"
    Public Const CM_ERROR As String = "Error"
    ''' <summary>
    ''' These equal what Boolean.ToString returns for True and False, so a Boolean converted to text
    ''' compares equal to them.
    ''' </summary>
    Public Const CM_TRUE As String = "True"
    Public Const CM_FALSE As String = "False"
    ''' <summary>
    ''' Digits held as String, not Integer; comparing them with a number needs a conversion on one
    ''' side.
    ''' </summary>
    Public Const CM_ONE As String = "1"
    Public Const CM_ZERO As String = "0"
    Public Const CM_NAVIGATION_ERROR As String = "Navigation Error"
    ''' <summary>
    ''' The trailing space separates what follows: CM_CONFIRM_DELETION_OF &amp; "Rex" gives "Confirm
    ''' Deletion of Rex", and CM_CONFIRM_ADDITION_OF below works the same way.
    ''' </summary>
    Public Const CM_CONFIRM_DELETION_OF As String = "Confirm Deletion of "
    Public Const CM_CONFIRM_DELETION As String = "Confirm Deletion"
    Public Const CM_CONFIRM_ADDITION_OF As String = "Confirm Addition of "
    ''' <summary>
    ''' These three start with a space so they go straight after a noun: M_MEDICINE &amp; CM_SAVED
    ''' gives "Medicine saved".
    ''' </summary>
    Public Const CM_DELETED As String = " deleted"
    Public Const CM_SAVED As String = " saved"
    Public Const CM_MODIFIED As String = " modified"
    Public Const CM_ALL As String = "All"
    Public Const CM_ERROR_ON_SAVE As String = "error on save"
    Public Const CM_RECORDS_SAVED As String = "Records saved"
    Public Const CM_WARNING As String = "Warning"
    Public Const CM_ERROR_OCCURRED_SAVING_RECORD As String = "Error occurred saving record"
    Public Const CM_ERROR_OCCURRED_MODIFYING_RECORD As String = "Error occurred modifying record"
    Public Const CM_ERROR_OCCURRED_DELETING_RECORD As String = "Error occurred deleting record"
    ''' <summary>
    ''' The text has no trailing space and names no object, so anything appended after it must
    ''' supply its own leading space.
    ''' </summary>
    Public Const CM_ERROR_OCCURRED_LOADING_FORM As String = "Error occurred loading"
    Public Const CM_PROCESSING_COMPLETED As String = "Processing Completed"
    Public Const CM_TRY_ANOTHER As String = "Try Another"
    ''' <summary>
    ''' Ends in a space, so a name appended after it sits one space after "for".
    ''' </summary>
    Public Const CM_CONFIRM_DELETION_OF_THIS_BEHAVIOR_FOR As String = "Confirm Deletion of this behavior for "
    Public Const CM_CONFIRMATION As String = "Confirmation "
    Public Const CM_PREMIUM_FEATURE As String = "This is a premium feature"
    ''' <summary>
    ''' The H_ texts are two complete messages plus H_LOGGED_OFF, which begins with a space so it
    ''' can follow a name.
    ''' </summary>
    Public Const H_RESCUE_NOT_FOUND As String = "Rescue Not Found"
    Public Const H_THERE_SOMETHING_WRONG As String = "There's something wrong!"
    Public Const H_LOGGED_OFF As String = " Logged Off"
    ''' <summary>
    ''' CP_ texts cover password and user changes; CP_USER_MODIFIED is a full phrase with no leading
    ''' space, unlike CM_MODIFIED.
    ''' </summary>
    Public Const CP_PASSWORD_CHANGE As String = "Password Change"
    Public Const CP_ERROR_OCCURRED_UPDATING_THE_USER As String = "Error occurred updating the user"
    Public Const CP_USER_MODIFIED As String = "User modified"
    ''' <summary>
    ''' Added, Deleted and Modified texts for diary subjects; the AT_ANIMAL_TYPE constants further
    ''' down hold these same words.
    ''' </summary>
    Public Const AT_DIARY_SUBJECTS As String = "Diary Subjects"
    Public Const AT_DIARY_SUBJECT_DELETED As String = "Diary Subject Deleted"
    Public Const AT_DIARY_SUBJECT_MODIFIED As String = "Diary Subject Modified"
    Public Const AT_DIARY_SUBJECT_ADDED As String = "Diary Subject Added"
    ''' <summary>
    ''' U_SYSTEM_USERS holds the title "Manage Users", matching the "Manage ..." titles in
    ''' A_ANIMALS, MT_MEMBERSHIP_TYPES and V_VETS.
    ''' </summary>
    Public Const U_ACTIVE_USERS As String = "Active Users"
    Public Const U_SYSTEM_USERS As String = "Manage Users"
    Public Const U_INACTIVE_USERS As String = "Inactive Users"
    Public Const U_PLEASE_SELECT_A_USER As String = "Please select a user"
    Public Const U_SYSTEM_USER As String = "System User"
    ''' <summary>
    ''' The M_ texts come in success and failure pairs for save and modify, and the failure forms
    ''' differ from the success ones only by the word "Not".
    ''' </summary>
    Public Const M_MEDICINE As String = "Medicine"
    Public Const M_MEDICINE_SAVED As String = "Medicine saved"
    Public Const M_MEDICINE_NOT_SAVED As String = "Medicine Not saved"
    Public Const M_MEDICINE_MODIFIED As String = "Medicine Modified"
    Public Const M_MEDICINE_NOT_MODIFIED As String = "Medicine Not Modified"
    Public Const M_YOU_MUST_INDICATE_THE_MEDICINE As String = "You must indicate the medicine"
    Public Const M_YOU_MUST_SAY_WHAT_MEDICINE_IS_USED_FOR As String = "You must say what medicine is used for"
    Public Const M_ERROR_OCCURRED_SAVING_THE_MED As String = "Error occurred saving the med"
    Public Const M_MEDICINES As String = "Medicines"
    Public Const M_PLEASE_SELECT_A_MEDICINE As String = "Please select a medicine"
    Public Const AT_ERROR_OCCURRED_SAVING_THE_ANIMAL As String = "Error occurred saving the animal"
    ''' <summary>
    ''' A_ANIMALS and A_ANIMAL_SEARCH are titles; the residents texts come as two pairs, list names
    ''' and the matching Show labels.
    ''' </summary>
    Public Const A_ANIMALS As String = "Manage Animals"
    Public Const A_ANIMAL_SEARCH As String = "Search Animals"
    Public Const A_CURRENT_RESIDENTS As String = "Current Residents"
    Public Const A_FORMER_RESIDENTS As String = "Former Residents"
    Public Const A_NEW_SOAP_ENTRY As String = "New SOAP Entry"
    Public Const A_SHOW_FORMER_RESIDENTS As String = "Show Former Residents"
    Public Const A_SHOW_CURRENT_RESIDENTS As String = "Show Current Residents"
    Public Const A_MULTIPLE_ANIMALS_SELECTED As String = "Multiple Animals Selected"
    Public Const A_ANIMAL_DETAILS As String = "Animal Details"
    Public Const A_SPECIES As String = "Species"
    Public Const A_NO_SINGULAR_FORM As String = "No Singular Form"
    ''' <summary>
    ''' Ends in a space so a name follows, e.g. "Cannot delete, related Records Exist for Rex".
    ''' </summary>
    Public Const A_CANNOT_DELETE_RELATED_RECORDS_EXIST_FOR As String = "Cannot delete, related Records Exist for "
    ''' <summary>
    ''' These five end in " - " so a name follows the dash: A_MED_RECORDS &amp; "Rex" gives "Med
    ''' Records - Rex".
    ''' </summary>
    Public Const A_MILESTONE_RECORDS As String = "Milestone Records - "
    Public Const A_HEALTH_RECORDS_INCLUDING_REMINDERS As String = "Health Records Including Reminders - "
    Public Const A_MED_RECORDS As String = "Med Records - "
    Public Const A_ATTACHMENT_RECORDS As String = "Attachment Records - "
    Public Const A_BEHAVIOR_RECORDS As String = "Behavior Records - "
    ''' <summary>
    ''' One browse label per file kind, matching the photo, document and video filters in
    ''' FilesUploadContainer.
    ''' </summary>
    Public Const A_BROWSE_FOR_PHOTO As String = "Browse for Photo"
    Public Const A_BROWSE_FOR_DOCUMENT As String = "Browse for Document"
    Public Const A_BROWSE_FOR_VIDEO As String = "Browse for Video"
    ''' <summary>
    ''' These hold the same texts as the AT_DIARY_SUBJECT constants above, plus an Updated form;
    ''' each is a separate Const, so editing one set leaves the other unchanged.
    ''' </summary>
    Public Const AT_ANIMAL_TYPES As String = "Diary Subjects"
    Public Const AT_ANIMAL_TYPE_DELETED As String = "Diary Subject Deleted"
    Public Const AT_ANIMAL_TYPE_MODIFIED As String = "Diary Subject Modified"
    Public Const AT_ANIMAL_TYPE_ADDED As String = "Diary Subject Added"
    Public Const AT_ANIMAL_TYPES_UPDATED As String = "Diary Subjects Updated"
    ''' <summary>
    ''' AS_, AW_ and MT_ follow one shape: a list title, then Deleted, Modified, Added and Updated
    ''' texts; MT_ also has a singular Updated form.
    ''' </summary>
    Public Const AS_ANIMAL_SPECIES As String = "Animal Species"
    Public Const AS_ANIMAL_SPECIE_DELETED As String = "Animal Specie Deleted"
    Public Const AS_ANIMAL_SPECIE_MODIFIED As String = "Animal Specie Modified"
    Public Const AS_ANIMAL_SPECIE_ADDED As String = "Animal Specie Added"
    Public Const AS_ANIMAL_SPECIES_UPDATED As String = "Animal Species Updated"
    Public Const AW_ACQUISITION_WAYS As String = "Acquisition Ways"
    Public Const AW_ACQUISITION_WAY_DELETED As String = "Acquisition Way Deleted"
    Public Const AW_ACQUISITION_WAY_MODIFIED As String = "Acquisition Way Modified"
    Public Const AW_ACQUISITION_WAY_ADDED As String = "Acquisition Way Added"
    Public Const AW_ACQUISITION_WAYS_UPDATED As String = "Acquisition Ways Updated"
    Public Const MT_MEMBERSHIP_TYPES As String = "Manage Membership Types"
    Public Const MT_MEMBERSHIP_TYPE_DELETED As String = "Membership Type Deleted"
    Public Const MT_MEMBERSHIP_TYPE_MODIFIED As String = "Membership Type Modified"
    Public Const MT_MEMBERSHIP_TYPE_ADDED As String = "Membership Type Added"
    Public Const MT_MEMBERSHIP_TYPE_UPDATED As String = "Membership Type Updated"
    Public Const MT_MEMBERSHIP_TYPES_UPDATED As String = "Membership Types Updated"
    ''' <summary>
    ''' Both begin with a space so they follow a kind word: ArtifactTypeFile.ATF_PHOTO &amp;
    ''' AT_ARTIFACT gives "Photo File"; the plural constant holds the same text.
    ''' </summary>
    Public Const AT_ARTIFACT As String = " File"
    Public Const AT_ARTIFACTS As String = " File"
    Public Const AT_ERROR_OCCURRED_UPDATING_THE_ARTIFACT As String = "Error occurred updating the file"
    Public Const AT_ARTIFACT_MODIFIED As String = "File modified"
    Public Const AT_ERROR_OCCURRED_SAVING_THE_ARTIFACT As String = "Error occurred saving the entry"
    Public Const AT_ARTIFACT_SAVED As String = "File saved"
    Public Const AT_ERROR_OCCURRED_DELETING_THE_ARTIFACT As String = "Error occurred deleting the file"
    ''' <summary>
    ''' Separate texts for the thumbnail and the larger image let a failed delete say which copy
    ''' failed; they match the two photo paths in FilesUploadContainer.
    ''' </summary>
    Public Const AT_ERROR_OCCURRED_DELETING_THE_ARTIFACT_THUMBNAIL_IMAGE As String =
        "Error occurred deleting the thumbnail image"
    Public Const AT_ERROR_OCCURRED_DELETING_THE_ARTIFACT_LARGER_IMAGE As String =
        "Error occurred deleting the larger image"
    Public Const AT_SOMETHING_WRONG_DISPLAYING_DATA_INTO_LIST As String =
        "Something wrong displaying data into file list."
    Public Const AT_PLEASE_SELECT_AN_ARTIFACT As String = "Please select a row"
    Public Const AT_PLEASE_SELECT_A_BACKUP As String = "Please select a backup"
    ''' <summary>
    ''' Leading space again: ArtifactTypeFile.ATF_VIDEO &amp; AT_ARTIFACT_VIEW gives "Video File
    ''' View".
    ''' </summary>
    Public Const AT_ARTIFACT_VIEW As String = " File View"
    Public Const AT_RESCUE_GROUPS_CREATED As String = "Rescue Groups file created"
    ''' <summary>
    ''' The AC_ record texts speak of cities, with singular and plural forms for one or several
    ''' deleted records.
    ''' </summary>
    Public Const AC_AUTO_COMPLETE As String = "Auto Complete"
    Public Const AC_AUTO_COMPLETE_RECORD_DELETED As String = "City Deleted"
    Public Const AC_AUTO_COMPLETE_RECORDS_DELETED As String = "City(s) Deleted"
    ''' <summary>
    ''' Sits among the AC_ texts but uses the CM_ prefix; the "City(s)" wording covers one or many.
    ''' </summary>
    Public Const CM_CONFIRM_DELETION_OF_THIS_CITY As String = "Please Confirm Deletion of this City(s)"
    Public Const AC_AUTO_COMPLETES As String = "Auto Completes"
    ''' <summary>
    ''' B_, AHP_ and VT_ share one shape: a confirm fragment ending in a space plus a count suffix
    ''' starting with a space, e.g. B_YOU_WILL_BE_DELETING_THIS_BEHAVIOR_FROM &amp; 3 &amp;
    ''' B_ANIMALS gives "You will be deleting this behavior from 3 animals".
    ''' </summary>
    Public Const B_BEHAVIOR_ADDED As String = "Behavior(s) Added"
    Public Const B_BEHAVIOR As String = "Behavior"
    Public Const B_BEHAVIOR_MODIFIED As String = "Behaviors Updated"
    Public Const B_BEHAVIOR_NOT_MODIFIED As String = "Behavior Not Updated"
    Public Const B_YOU_WILL_BE_DELETING_THIS_BEHAVIOR_FROM As String =
        "You will be deleting this behavior from "
    Public Const B_ANIMALS As String = " animals"
    Public Const B_BEHAVIOR_DELETED As String = "Behavior deleted"
    ''' <summary>
    ''' Same pattern with AHP_PROCEDURES: joined around 2 it reads "You will be deleting this
    ''' procedure from 2 procedures".
    ''' </summary>
    Public Const AHP_PROCEDURE As String = "Procedure"
    Public Const AHP_PROCEDURE_ADDED As String = "Procedure(s) Added"
    Public Const AHP_PROCEDURE_MODIFIED As String = "Procedure(s) Updated"
    Public Const AHP_PROCEDURE_NOT_MODIFIED As String = "Procedure Not Updated"
    Public Const AHP_YOU_WILL_BE_DELETING_THIS_PROCEDURE_FROM As String =
        "You will be deleting this procedure from "
    Public Const AHP_PROCEDURES As String = " procedures"
    Public Const AHP_PROCEDURE_DELETED As String = "Procedure deleted"
    Public Const VT_VACCINATION_TYPE As String = "Vaccination Type"
    Public Const VT_VACCINATION_TYPE_MODIFIED As String = "Vaccination type modified"
    Public Const VT_VACCINATION_TYPE_NOT_MODIFIED As String = "Vaccination type not modified"
    ''' <summary>
    ''' Pairs with VT_VACCINATION_TYPES the same way; the trailing space must stay so the count is
    ''' separated from the text.
    ''' </summary>
    Public Const VT_YOU_WILL_BE_DELETING_THIS_VACCINATION_TYPE As String =
        "You will be deleting this vaccination from "
    Public Const VT_VACCINATION_TYPES As String = " vaccination types"
    Public Const VT_VACCINATION_TYPE_DELETED As String = "Vaccination type(s) deleted"
    Public Const VT_VACCINATION_TYPE_ADDED As String = "Vaccination Type(s) added"
    Public Const B_BEHAVIORS As String = "Behaviors"
    ''' <summary>
    ''' V_ texts follow the B_ shape: a title, then Added, Modified, Not Updated and Deleted texts,
    ''' and a deletion fragment ending in a space.
    ''' </summary>
    Public Const V_VETS As String = "Manage Vets"
    Public Const V_VET_ADDED As String = "Vet Added"
    Public Const V_VET As String = "Vet"
    Public Const V_VET_MODIFIED As String = "Vets Updated"
    Public Const V_VET_NOT_MODIFIED As String = "Vet Not Updated"
    Public Const V_YOU_WILL_BE_DELETING_THIS_VET_FROM As String = "You will be deleting this vet from "
    Public Const V_VET_DELETED As String = "Vet deleted"
    Public Const CV_CLINICS_VETS As String = "Clinics/Vets"
    Public Const CA_CLOUD_ADHOCS As String = "Cloud Adhocs"
    Public Const U_PLEASE_SELECT_A_LOOKINGFORS As String = "Please select a Looking For"
    ''' <summary>
    ''' The value has two spaces after the question mark; they are part of the displayed text.
    ''' </summary>
    Public Const CM_ARE_YOU_SURE_NO_EMAIL_WILL_SENT As String = "Are you sure?  No emails will be sent"
    Public Const CM_DO_YOU_WANT_TO_DELETE_THIS_RECIPIENTS As String = "Do you want to delete this recipient?"
    ''' <summary>
    ''' Inside a VB string literal the apostrophes are plain characters, not the start of a comment,
    ''' so the text shows 'OK' with its quotes.
    ''' </summary>
    Public Const CM_SEND_EMAIL As String = "Click 'OK' to Send Email(s)"
    ''' <summary>
    ''' G_ texts mirror the A_ residents pattern, once for members and once for groups: list titles
    ''' plus the matching Show labels.
    ''' </summary>
    Public Const G_FORMER_GROUP_MEMBERS As String = "Former Group Members"
    Public Const G_CURRENT_GROUP_MEMBERS As String = "Current Group Members"
    Public Const G_SHOW_CURRENT_MEMBERS As String = "Show Current Members"
    Public Const G_SHOW_FORMER_MEMBERS As String = "Show Former Members"
    Public Const G_FORMER_GROUPS As String = "Former Groups"
    Public Const G_CURRENT_GROUPS As String = "Active Groups"
    Public Const G_SHOW_CURRENT_GROUPS As String = "Show Active Groups"
    Public Const G_SHOW_FORMER_GROUPS As String = "Show Former Groups"
    Public Const E_EVENT_OTHER As String = "Other Contributor"
    ''' <summary>
    ''' VIP_ texts cover the title, single and multiple deletion, and updates of volunteer
    ''' activities.
    ''' </summary>
    Public Const VIP_MANAGE_VOLUNTEER_ACTIVITIES As String = "Manage Volunteer Activities"
    Public Const VIP_DELETE_VOLUNTEER_ACTIVITY As String = "Volunteer Activity Deleted"
    Public Const VIP_MULTIPLE_ACTIVITIES_DELETED As String = "Multiple Activities deleted"
    Public Const VIP_VOLUNTEER_ACTIVITIES_UPDATED As String = "Volunteer Activities Updated"
    ''' <summary>
    ''' Each DT_ text names one record kind, so an error reports which transfer step failed.
    ''' </summary>
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_ANIMAL_MILESTONES As String =
        "Error occurred transferring animal milestones"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_DONATIONS As String =
        "Error occurred transferring donations"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_MEMBERSHIP_DETAIL_RECORDS As String =
        "Error occurred transferring membership detail records"
    Public Const DT_ERROR_OCCURRED_DELETING_MASTER_RECORD As String = "Error occurred deleting master record"
    Public Const DT_ERROR_OCCURRED_UPDATING_MASTER_RECORD As String = "Error occurred updating master record"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_EVENT_PERSONNEL_RECORDS As String =
        "Error occurred transferring event personnel records"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_EVENT_PERSONNEL_SPONSORSHIPS As String =
        "Error occurred transferring event personnel sponsorships"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_VOLUNTEER_RECORDS As String =
        "Error occurred transferring volunteer records"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_VOLUNTEER_INTEREST_RECORDS As String =
        "Error occurred transferring volunteer interest records"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_GROUP_RECORDS As String =
        "Error occurred transferring group records"
    Public Const DT_ERROR_OCCURRED_TRANSFERRING_VOUCHER_RECORDS As String =
        "Error occurred transferring Voucher records"
    Public Const DT_ERROR_OCCURRED_DELETING_PERSON As String = "Error occurred deleting person"

    ''' <summary>
    ''' From here on the members are Shared auto-properties, not Const: one value for the whole
    ''' program, reassignable by any code, and Nothing until set, which the &amp; operator joins as
    ''' an empty string.
    ''' </summary>
    Public Shared Property CM_THIS_PERSON_RECEIVED_A_VOUCHER_IN_THE_PAST_YEAR As String
    ''' <summary>
    ''' An Integer among the strings; it holds 0 until assigned.
    ''' </summary>
    Public Shared Property C_VOUCHERS_MEET_THE_CRITERIA As Integer
    Public Shared Property C_CLOSE_VOUCHER As String
    Public Shared Property C_CLOSED_VOUCHER_DETAILS As String
    Public Shared Property C_VOUCHER_SAVED As String
    Public Shared Property C_VOUCHER_MODIFIED As String
    ''' <summary>
    ''' The only property here with an initializer; it holds this text from the class's
    ''' initialization until code assigns another value.
    ''' </summary>
    Public Shared Property C_DELETE_THIS_VOUCHER As String = "Delete this voucher"
    Public Shared Property C_VOUCHER_DELETED As String
    Public Shared Property C_VOUCHER_QUERY As String
End Class
End Namespace
