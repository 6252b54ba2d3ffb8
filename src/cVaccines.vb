''' <summary>
''' Describes one vaccine in stock: whether it is active, its kind, the animal, its manufacturer and
''' its serial number. expirationDate starts as the moment the object is built. rescueID is shared,
''' and rescueAcronym and enteredBy return globals. dateEntered gives a new Date.Now on each read.
''' </summary>
Public Class cVaccines
    Public active As Boolean = True
    Public kind As String = String.Empty
    Public animal As String = String.Empty
    Public vaccineManufacturer As String = String.Empty
    Public vaccineSerialNumber As String = String.Empty
    Public expirationDate As Date = DateTime.Now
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
End Class
