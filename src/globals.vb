''' <summary>
''' Holds application-wide shared state as public module fields that any form or routine can read
''' and write directly. Configuration values are read when the module is first used, and a missing
''' key raises an exception at that point. The other fields pass the current user, organization,
''' selected records and navigation context from one form to the next. A form must set a value
''' before the next form reads it, and nothing here resets a field, so each keeps its last value
''' until code overwrites it.
''' </summary>
Module globals
    ''' <summary>
    ''' AppSettings returns Nothing for an absent key, so the ToString call throws if the setting is
    ''' missing from the configuration file.
    ''' </summary>
    Public g_ProductionWebAPIUrl As String = System.Configuration.ConfigurationManager.AppSettings("ProductionWebAPIUrl").ToString
    ''' <summary>
    ''' Each of these four connection strings comes from a named entry, and reading ConnectionString
    ''' throws if that entry does not exist.
    ''' </summary>
    Public g_connShelterConnectionString As String = System.Configuration.ConfigurationManager.ConnectionStrings("SQLDBConnection").ConnectionString
    Public g_connPracticeConnectionString As String = System.Configuration.ConfigurationManager.ConnectionStrings("SQLDBConnectionPractice").ConnectionString
    Public g_connSampleConnectionString As String = System.Configuration.ConfigurationManager.ConnectionStrings("SQLDBConnectionSample").ConnectionString
    Public g_connReinsConnectionString As String = System.Configuration.ConfigurationManager.ConnectionStrings("SQLDBConnectionReins").ConnectionString

    Public g_FormName As String = String.Empty
    Public g_DatabaseName As String = String.Empty

    Public g_radioButtonSelected As String = String.Empty
    Public g_animalReport As String = String.Empty
    Public g_objectIdentification As String = String.Empty

    Public g_photoPath As String = String.Empty
    Public g_animalPicFileName As String = String.Empty

    Public g_userIDNo As Integer = 0

    Public g_userName As String = String.Empty
    Public g_userID As String = String.Empty
    Public g_role As String = String.Empty

    Public g_authorizedToMakeBackups As String = String.Empty

    Public g_noOfAnimalTypes As Integer
    Public g_IDofSystemRecord As Long = 1

    ''' <summary>
    ''' Typed as Object, so any value can be stored and readers must convert it before using it as a
    ''' color.
    ''' </summary>
    Public g_panelBackgroundColor As Object
    Public g_formBackgroundColor As Object

    ''' <summary>
    ''' These color names match System.Drawing.KnownColor members, for example "ControlLightLight",
    ''' "Control" and "Red".
    ''' </summary>
    Public g_mainPagesColor As String = "ControlLightLight"
    Public g_subPagesColor As String = "Control"
    Public g_flaggedItemsColor As String = "Red"

    Public g_requestingForm As String = String.Empty
    Public g_requestedForm As String = String.Empty
    Public g_mode As String

    Public g_animalPointer As Integer = 0
    Public g_animalStatus As String = String.Empty
    Public g_animalHowAcquired As String = String.Empty
    Public g_behaviorID As Long = 0
    Public g_typeOfReturn As String = String.Empty

    Public g_rescueID As Integer = 0
    Public g_rescueAcronym As String = String.Empty
    Public g_orgType As String = String.Empty
    Public g_rescueName As String = String.Empty
    Public g_rescueStreet As String = String.Empty
    Public g_rescueCity As String = String.Empty
    Public g_rescueState As String = String.Empty
    Public g_rescueZip As String = String.Empty
    Public g_rescueCountry As String = String.Empty
    Public g_rescuePhone As String = String.Empty
    Public g_rescueEmail As String = String.Empty
    Public g_rescueFax As String = String.Empty
    Public g_rescueGroupsID As String = String.Empty
    Public g_webAddress As String = String.Empty
    ''' <summary>
    ''' Declared as Object but starts as an empty string, so code that reads it cannot assume any
    ''' one type.
    ''' </summary>
    Public g_rescueIdentification As Object = String.Empty
    Public g_rescueLogo As System.Drawing.Image = Nothing


    ''' <summary>
    ''' Computed once when the module initializes, so it keeps the starting year even if the program
    ''' stays open past year end.
    ''' </summary>
    Public g_currentYear As Integer = Today.Year

    Public g_memberYear As Integer = 1900
    Public g_memberGridButtons As Boolean = False
    Public g_donationType As String = String.Empty
    ''' <summary>
    ''' Despite the name, this and the next field hold Image objects, and they start as Nothing.
    ''' </summary>
    Public g_strFileNameThumb As System.Drawing.Image
    Public g_strFileName500 As System.Drawing.Image

    Public g_donationRecordsCount As Integer = 0
    Public g_animalRecordsCount As Integer = 0
    Public g_membershipRecordsCount As Integer = 0
    Public g_volunteerRecordsCount As Integer = 0
    Public g_groupMemberRecordsCount As Integer = 0
    Public g_voucherRecordsCount As Integer = 0

    Public g_mostRecentBackup As Boolean = False
    ''' <summary>
    ''' Also an Object that starts as an empty string, so readers must handle either a string or
    ''' another type.
    ''' </summary>
    Public g_lastClinicSelected As Object = String.Empty

    Public g_photo As System.Drawing.Image = Nothing
    Public g_animalPhoto As System.Drawing.Image = Nothing
    Public g_documentPhoto As String = String.Empty
    Public g_pcoPhoto As System.Drawing.Image = Nothing

    Public g_name As String = String.Empty
    Public g_formWidth As Integer = 1030
    Public g_formHeight As Integer = 700
    Public g_membershipYear As Integer = 1900

    Public g_animalCategory As String = String.Empty
    Public g_animalID As Long = 0
    Public g_animal As String = String.Empty
    Public g_animalName As String = String.Empty
    Public g_IDNoToShow As String = String.Empty
    Public g_gender As String = String.Empty
    Public g_breed As String = String.Empty
    Public g_color As String = String.Empty
    ''' <summary>
    ''' The string is converted to a Date at runtime. 1900-01-01 falls before g_lowerDateAllowable
    ''' (1950), so this default lies outside the allowed date range.
    ''' </summary>
    Public g_birthDate As Date = "1900-01-01"
    Public g_intakeDate As Date = "1900-01-01"
    Public g_notes As String = String.Empty
    Public g_animalType As String = String.Empty
    Public g_milestoneType As String = String.Empty
    Public g_lastMilestoneRecord As Boolean = False
    Public g_lastMilestone As String = String.Empty
    Public g_location As String = String.Empty
    Public g_amount As Decimal = 0

    Public g_canDelete As Boolean = True
    Public g_message As String = String.Empty
    Public g_refreshAnimalsForm As Boolean = False
    Public g_milestoneMode As String = String.Empty
    Public g_peopleMode As String = String.Empty
    Public g_personID As Long = 0
    Public g_pcoIdentification As String = String.Empty
    Public g_entityType As String = "All"
    Public g_animalMode As String = String.Empty
    Public g_recordID As Long = 0
    Public g_populationControl As Boolean = True
    Public g_mailListEntityType As String = String.Empty
    Public g_animalIdentification As String = String.Empty

    Public g_reminderID As Integer = 0
    Public g_fromReminder As Boolean = False
    Public g_reminderKind As String = String.Empty

    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so these pointers start at zero.
    ''' </summary>
    Public g_navPointer As Integer = Nothing
    ''' <summary>
    ''' An upper bound of 15 gives 16 slots, indexed 0 through 15.
    ''' </summary>
    Public g_navArray(15) As String
    Public Frm1RescueGroups As String = String.Empty

    Public g_rowPointer As Integer = Nothing
    Public g_columnPointer As Integer = Nothing
    Public g_rowMax As Integer = Nothing
    Public g_columnMax As Integer = Nothing
    ''' <summary>
    ''' Bounds of (10, 10) give an 11 by 11 grid, which is 121 slots, with both indexes running from
    ''' 0 to 10.
    ''' </summary>
    Public g_navigationArray(10, 10) As String
    Public g_toForm As String = String.Empty
    Public g_lastName As String = String.Empty
    Public g_firstName As String = String.Empty
    Public g_type As String = String.Empty
    Public g_volunteerID As Long = 0
    Public g_vaccineID As Long = 0
    ''' <summary>
    ''' Fixed when the module initializes, not re-read on each access.
    ''' </summary>
    Public g_date As Date = Today
    Public g_medicineID As Integer = 0
    Public g_medicineName As String = String.Empty
    Public g_milestone As String = String.Empty
    ''' <summary>
    ''' Together with g_upperDateAllowable, this sets the accepted date range, from 1950-01-01 up to
    ''' the day the module initialized.
    ''' </summary>
    Public g_lowerDateAllowable As Date = #1/1/1950#
    Public g_upperDateAllowable As Date = Today.Date
    Public g_animalControlID As Integer = 0
    Public g_animalControlName As String = String.Empty
    Public g_animalControlEmail As String = String.Empty
    Public g_dateForTodaysMeds As Date = "1900-01-01"
    Public g_senderButton As String = String.Empty
    Public g_associatedRecordsExist As Boolean = False
    Public g_vetID As Long = 0
    Public g_clinicID As Long = 0
    Public g_clinicName As String = String.Empty
    Public g_previousEventID As Long = 0
    Public g_eventPersonnelRecordsCount As Integer = 0
    Public g_eventIdentification As String = String.Empty
    Public g_eventID As Long = 0
    Public g_eventDate As Date = "1900-01-01"
    Public g_eventName As String = String.Empty
    Public g_eventRole As String = String.Empty
    Public g_eventPhoto As System.Drawing.Image = Nothing
    Public g_groupID As Long = 0
    Public g_lastMilestoneID As Long = 0
    Public g_groupName As String = String.Empty
    Public g_groupMemberStatusControl As Boolean = True
    Public g_groupStatusControl As Boolean = True
    Public g_groupDateActive As Date = "1900-01-01"
    Public g_weightMeasure As String = String.Empty
    Public g_mailingListView As String = "Accepts"

    ''' <summary>
    ''' These lists are created once and shared by every caller. Code that refills one should clear
    ''' it first, or earlier entries remain.
    ''' </summary>
    Public g_recordIDs As New List(Of String)
    Public g_animalIDs As New List(Of String)
    Public g_animalNames As New List(Of String)
    Public g_itemIDs As New List(Of String)
    Public g_itemNames As New List(Of String)
    Public g_peopleIDs As New List(Of String)
    Public g_peopleNames As New List(Of String)
    Public g_rowNumbers As New List(Of String)
    Public g_inputForms As New List(Of String)

    ''' <summary>
    ''' Bounds of (2, 50) give 3 rows of 51 columns, so 153 string slots, with the first index
    ''' running from 0 to 2.
    ''' </summary>
    Public g_animalTypesArray(2, 50) As String
    ''' <summary>
    ''' An upper bound of 23 gives 24 elements.
    ''' </summary>
    Public g_rescueGroupsArray(23) As String
    Public g_rescueImagePath As String = String.Empty
    Public g_artifactEntity As String = String.Empty

    Public g_imagePath As String = String.Empty
    Public g_originalBlobURL As String = String.Empty

    ''' <summary>
    ''' Starts False and stays True after any code sets it, until code clears it again.
    ''' </summary>
    Public g_formChanged As Boolean = False
    Public g_navChoices As String = String.Empty
    Public g_navChoice As String = String.Empty

    Public g_addAnother As Boolean = False
    ''' <summary>
    ''' Both flags start False, and they persist across forms until code resets them.
    ''' </summary>
    Public g_clone As Boolean = False

    Public g_petfinderID As String = String.Empty
End Module
