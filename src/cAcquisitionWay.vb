''' <summary>
''' Holds one acquisition-way value. Its rescue ID, acronym and user stamps are read from globals on
''' every access, and dateEntered returns the current time each time it is read.
''' </summary>
Public Class cAcquisitionWay

    ReadOnly Property rescueID() As Long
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

    Public acquisitionWay As String = String.Empty

End Class
