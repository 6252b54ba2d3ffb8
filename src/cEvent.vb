''' <summary>
''' Holds one event record as public fields. rescueID is Shared, while the other three auto-entered
''' values are instance properties. All four read globals when accessed rather than keeping a value.
''' </summary>
Public Class cEvent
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
    ReadOnly Property dateEntered() As Date
        Get
            ' This is read each time, so two reads can differ, and neither is the moment the
            ' object was created.
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public eventName As String = String.Empty
    ''' <summary>
    ''' The date starts at 1 January 1900 rather than Nothing, and the strings start empty.
    ''' </summary>
    Public eventDate As Date = CDate("1900-01-01")
    Public location As String = String.Empty
    Public city As String = String.Empty
    Public state As String = String.Empty
    Public zip As String = String.Empty
    Public lead As String = String.Empty
    Public contact As String = String.Empty
    Public phone As String = String.Empty
    Public email As String = String.Empty
    Public website As String = String.Empty
    Public notes As String = String.Empty

End Class
