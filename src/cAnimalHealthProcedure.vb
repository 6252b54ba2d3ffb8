''' <summary>
''' Pairs an animal name with a procedure name, plus stamps read from globals, with dateEntered
''' taken from the clock at each read. rescueID is Shared and can be read without an instance.
''' </summary>
Public Class cAnimalHealthProcedure

    Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym() As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    ReadOnly Property dateEntered() As Date
        Get
            Return Date.Now
        End Get
    End Property

    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public animal As String = String.Empty
    Public procedure As String = String.Empty

End Class
