''' <summary>
''' Links a volunteer and a person to one interest. It keeps the interest's ID as a string and its
''' text, and the numeric IDs start at 0. rescueID is shared. The other properties return globals,
''' and dateEntered returns Date.Now on each read.
''' </summary>
Public Class cVolunteerInterests
    Public volunteerID As Long = 0
    Public interestID As String = String.Empty
    Public interest As String = String.Empty
    Public personId As Long = 0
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
