''' <summary>
''' rescueID is Shared and can be read as cClinic.rescueID without an instance. The other three
''' stamps need an object.
''' </summary>
Public Class cClinic
        '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
        '-- doing them as read-only properties prevents inadvertent tampering with their values

        Shared ReadOnly Property rescueID() As Long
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
        ''' Reads Date.Now at every access, so the value keeps the time of day.
        ''' </summary>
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

        Public clinicName = String.Empty

    End Class
