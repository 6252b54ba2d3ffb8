''' <summary>
''' Holds one link between an event and a person as public fields, with role, donation, sponsorship,
''' auction and thank-you details. The four auto-entered values are read from globals at each
''' access, and rescueID is Shared.
''' </summary>
Public Class cEventPersonnel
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
            ' Date.Now is evaluated on each read, so the value reflects access time.
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public eventID As Long = 0
    Public personID As Long = 0
    Public role As String = String.Empty
    ''' <summary>
    ''' Both dates here default to 1 January 1900. The numeric fields default to zero.
    ''' </summary>
    Public donationDate As Date = CDate("1900-01-01")
    Public donationType As String = String.Empty
    Public amount As Decimal = 0D
    Public electronic As Boolean = False
    Public spacesEncumbered As Integer = 0
    Public donationRecordID As Long = 0
    Public sponsor As Long = 0
    Public sponsorshipLevel As String = String.Empty
    Public noOfSponsorships As Integer = 0
    Public auctionRaffleItem As String = String.Empty
    Public auctionRaffleGroup As Integer = 0
    Public notes As String = String.Empty
    Public thankYou As Boolean = False
    Public thankYouDate As Date = CDate("1900-01-01")

End Class
