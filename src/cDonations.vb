Public Class cDonations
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
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public personID As Long = 0
    ''' <summary>
    ''' Fixed when the object is created and keeps the time of day. thankYouDate starts at
    ''' 1900-01-01 instead.
    ''' </summary>
    Public donationDate As Date = Date.Now
    Public amount As Decimal = 0D
    Public electronic As Boolean = False
    Public inKind As Boolean = False
    Public thankYou As Boolean = False
    Public notes As String = String.Empty
    Public thankYouDate As Date = CDate("1900-01-01")

End Class
