''' <summary>
''' Holds one prescription entry for an animal. Some values are fixed for every instance: sortOrder
''' is 4, reminder is False and status is "Complete". type starts as "Prescription". frequency is a
''' String whose integer initializer 1 converts to "1", and actionDate defaults to 1900-01-01.
''' rescueID is Shared and reads g_rescueID on each access, and dateEntered returns Date.Now with
''' the time of day on every read.
''' </summary>
Public Class cPrescription

    Public SOAPRecordID As Long = 0
    Public animalID As Long = 0
    Public animalName As String = String.Empty
    Public type As String = "Prescription"
    Public kind As String = String.Empty
    Public medicineName As String = String.Empty
    Public thisDosageAndPrescription As String = String.Empty
    Public timesPerDay As Integer = 0
    Public timeNumber As Integer = 0
    Public timeFactor As String = String.Empty
    Public frequency As String = 1
    Public notes As String = String.Empty
    Public actionDate As Date = "1900-01-01"
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty

    Public Shared ReadOnly Property rescueID() As Long
        Get
            rescueID = globals.g_rescueID
        End Get
    End Property

    Public ReadOnly Property rescueAcronym() As String
        Get
            rescueAcronym = globals.g_rescueAcronym
        End Get
    End Property

    Public ReadOnly Property dateEntered() As Date
        Get
            dateEntered = Date.Now
        End Get
    End Property

    Public ReadOnly Property enteredBy() As String
        Get
            enteredBy = globals.g_userID
        End Get
    End Property

    Public ReadOnly Property sortOrder() As Integer
        Get
            sortOrder = 4
        End Get
    End Property

    Public ReadOnly Property reminder() As Boolean
        Get
            reminder = False
        End Get
    End Property

    Public ReadOnly Property status() As String
        Get
            status = "Complete"
        End Get
    End Property
End Class
