Public Class cHealthNote
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Public Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property
    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    ''' <summary>
    ''' Today.Date carries no time of day, unlike the classes that stamp Date.Now.
    ''' </summary>
    ReadOnly Property dateEntered() As Date
        Get
            Return Today.Date
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    '-- a health note always has these values
    ReadOnly Property sortOrder As Integer
        Get
            Return 15
        End Get
    End Property
    ReadOnly Property type As String
        Get
            Return "Note"
        End Get
    End Property
    ReadOnly Property actionDate As Date
        Get
            Return Today.Date
        End Get
    End Property
    ReadOnly Property status As String
        Get
            Return "Complete"
        End Get
    End Property
    ReadOnly Property reminder As Boolean
        Get
            ' CBool parses the text "False" to the Boolean False.
            Return CBool("False")
        End Get
    End Property

    Public notes As String = String.Empty
    ''' <summary>
    ''' animalID and animalName have no initializer, so they start at 0 and Nothing.
    ''' </summary>
    Public animalID As Integer
    Public animalName As String

End Class
