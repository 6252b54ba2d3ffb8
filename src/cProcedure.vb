''' <summary>
''' Holds one procedure record for an animal. The read-only properties take the rescue ID, acronym
''' and user ID from global values. They also give a fixed sort order of 7 and the type label
''' "Procedure". The public fields hold the procedure details and start empty or zero.
''' </summary>
Public Class cProcedure

    Public Shared ReadOnly Property rescueID() As Int64
        Get
            Return g_rescueID
        End Get
    End Property

    Public ReadOnly Property rescueAcronym() As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    ''' <summary>
    ''' Evaluated on every read, so it returns the time of reading rather than of creation.
    ''' </summary>
    Public ReadOnly Property dateEntered() As Date
        Get
            Return Now
        End Get
    End Property

    Public ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public ReadOnly Property sortOrder() As Integer
        Get
            Return 7
        End Get
    End Property

    Public ReadOnly Property type() As String
        Get
            Return "Procedure"
        End Get
    End Property


    ''' <summary>
    ''' The string literal converts to 1 January 1900, the default when no date is assigned.
    ''' </summary>
    Public procedureDate As Date = "1900-01-01"
    Public kind As String = String.Empty
    Public status As String = String.Empty
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty
    Public microchipNumber As String = String.Empty
    Public reminder As Boolean = False
    Public weight As Single = 0
    Public results As String = String.Empty
    Public notes As String = String.Empty
    Public animalID As Integer
    Public animalName As String
    ''' <summary>
    ''' Nullable, so a missing action date stays Nothing.
    ''' </summary>
    Public actionDate As Date?


End Class
