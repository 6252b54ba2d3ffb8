''' <summary>
''' Holds one volunteer row that refers to a person by personID. active is declared as a String and
''' starts from True. Both activity dates start from one fixed placeholder date. rescueID is shared,
''' the other read-only members return globals, and dateEntered is Date.Now each time it is read.
''' </summary>
Public Class cVolunteer
    'Primary key combination for this table: rescueID, personID
    Public personID As Long = 0
    Public active As String = True
    Public dateActive As Date = "1900-01-01"
    Public dateInactive As Date = "1900-01-01"
    Public notes As String = String.Empty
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
