''' <summary>
''' Holds one vaccination given to an animal. It records the dates, the vaccine's manufacturer,
''' serial number and expiry, the tag number, the vet and clinic, where and how deep it was given,
''' and notes. The three date fields start from one fixed placeholder date. reminder starts False,
''' recordIDForReminder starts at 0, and actionDate is nullable. rescueID is shared and returns
''' g_rescueID, while rescueAcronym and enteredBy return the other globals. dateEntered gives
''' Date.Now anew on each read. sortOrder is always 10 and type is always "Vaccination". These two
''' constants label the record without any stored field.
''' </summary>
Public Class cVaccination
    'Primary key combination for this table: rescueID, animalID, vaccinationDate, serialNumber, kind, animal
    Public vaccinationDate As Date = "1900-01-01"
    Public dueDate As Date = "1900-01-01"
    Public reminder As Boolean = False
    Public status As String = String.Empty
    Public kind As String = String.Empty
    Public vaccineManufacturer As String = String.Empty
    Public vaccineSerialNumber As String = String.Empty
    Public vaccineExpirationDate As Date = "1900-01-01"
    Public tagNumber As String = String.Empty
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty
    Public administeredLocation As String = String.Empty
    Public administeredDepth As String = String.Empty
    Public notes As String = String.Empty
    Public recordIDForReminder As Long = 0
    Public actionDate As Date?
    Public animalID As Integer
    Public animalName As String
    Public Shared ReadOnly Property rescueID As Long
        Get
            Return g_rescueID
        End Get
    End Property
    Public ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    Public ReadOnly Property dateEntered As Date
        Get
            Return Date.Now
        End Get
    End Property
    Public ReadOnly Property enteredBy As String
        Get
            Return g_userID
        End Get
    End Property
    ReadOnly Property sortOrder As Integer
        Get
            Return 10
        End Get
    End Property
    ReadOnly Property type As String
        Get
            Return "Vaccination"
        End Get
    End Property

End Class
