''' <summary>
''' Holds one weight reading and its date. The weight starts at 0 and the date starts from a fixed
''' placeholder. rescueID is shared and reads g_rescueID. dateEntered returns DateTime.Now, so it
''' changes on every read.
''' </summary>
Public Class cWeight
    Public weightDate As Date = "1900-01-01"
    Public weight As Single = 0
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
            Return DateTime.Now
        End Get
    End Property
    Public ReadOnly Property enteredBy As String
        Get
            Return g_userID
        End Get
    End Property
End Class
