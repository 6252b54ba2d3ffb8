''' <summary>
''' Links a vet's name to a clinicID, which starts at 0. rescueID is shared. rescueAcronym and
''' enteredBy return globals, and dateEntered returns the current time on each read.
''' </summary>
Public Class cVet
    Public clinicID As Long = 0
    Public vetName As String = String.Empty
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
