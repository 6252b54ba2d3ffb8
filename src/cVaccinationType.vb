''' <summary>
''' Pairs an animal kind with a vaccination type name. rescueID is shared and, like rescueAcronym
''' and enteredBy, returns a global. dateEntered returns Date.Now, so it changes between reads.
''' </summary>
Public Class cVaccinationType
    Public animal As String = String.Empty
    Public vaccinationType As String = String.Empty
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
