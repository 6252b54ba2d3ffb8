''' <summary>
''' Holds one animal listing for a rescue group. The rescue ID, acronym, user and entry time are
''' read from global values. The animal's description is kept in public text fields.
''' </summary>
Public Class cRescueGroups

    ''' <summary>
    ''' Starts as "E" until a caller assigns another value.
    ''' </summary>
    Public passFail As String = "E"

    Public ReadOnly Property rescueID() As Int64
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
    ''' Returns Now on each read, so repeated reads give later times.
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

    ''' <summary>
    ''' An unset external ID reads as 0 rather than Nothing.
    ''' </summary>
    Public externalID As Integer = 0
    ''' <summary>
    ''' Status defaults to "A" rather than an empty string.
    ''' </summary>
    Public status As String = "A"

    Public internalID As String = String.Empty
    Public name As String = String.Empty
    Public type As String = String.Empty
    Public priBreed As String = String.Empty
    Public secBreed As String = String.Empty
    Public mix As String = String.Empty
    Public sex As String = String.Empty
    Public okwithdogs As String = String.Empty
    Public okwithcats As String = String.Empty
    Public okwithkids As String = String.Empty
    Public declawed As String = String.Empty
    Public housebroken As String = String.Empty
    Public age As String = String.Empty
    Public specialNeeds As String = String.Empty
    ''' <summary>
    ''' Unlike the other descriptive fields, altered defaults to "No" instead of an empty string.
    ''' </summary>
    Public altered As String = "No"
    Public size As String = String.Empty
    Public uptodate As String = String.Empty
    Public color As String = String.Empty
    Public pattern As String = String.Empty
    Public coatLength As String = String.Empty
    Public dsc As String = String.Empty
    Public photo1 As String = String.Empty
    Public photo2 As String = String.Empty
    Public photo3 As String = String.Empty
    Public photo4 As String = String.Empty

End Class
