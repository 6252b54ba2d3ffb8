''' <summary>
''' Holds one animal's note: veterinarian, clinic, weight, four free-text sections that start empty,
''' and a nullable actionDate. SOAPDate starts as today's date when the object is built. rescueID,
''' which is shared, rescueAcronym and enteredBy return g_rescueID, g_rescueAcronym and g_userID.
''' dateEntered gives Date.Now anew on each read, and sortOrder is the constant 1.
''' </summary>
Public Class cSOAP
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty
    Public SOAPDate As Date = Today.Date
    Public weight As Single = 0
    Public subjective As String = String.Empty
    Public objective As String = String.Empty
    Public assessment As String = String.Empty
    Public soapPlan As String = String.Empty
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
    Public ReadOnly Property sortOrder As Integer
        Get
            Return 1
        End Get
    End Property
End Class
