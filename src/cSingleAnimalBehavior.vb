''' <summary>
''' Describes one behavior answer for one animal: the IDs, the names, the behavior text, a yes-or-no
''' string and notes, all starting at zero or empty. The read-only members hold no state. They
''' return g_rescueID, g_rescueAcronym, g_userID, and a fresh Date.Now on every read.
''' </summary>
Public Class cSingleAnimalBehavior
    Public behaviorID As Long = 0
    Public animalID As Long = 0
    Public animalName As String = String.Empty
    Public animal As String = String.Empty
    Public behavior As String = String.Empty
    Public yesOrNo As String = String.Empty
    Public notes As String = String.Empty
    Public ReadOnly Property rescueID As Long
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
