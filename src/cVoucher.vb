''' <summary>
''' Holds one voucher record as public fields, covering the application, approval, use and payment.
''' Unlike several classes above, RescueID is an instance property here. Its value and the other
''' auto-entered values are read from globals at each access.
''' </summary>
Public Class cVoucher
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Public ReadOnly Property RescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property
    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    ReadOnly Property DateEntered() As Date
        Get
            ' This is evaluated on every read, so the value changes between accesses.
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public personID As Long = 0
    Public appReceivedDate As Date = CDate("1900-01-01")
    Public petsName As String = String.Empty
    Public animal As String = String.Empty
    Public gender As String = String.Empty
    ''' <summary>
    ''' Money fields are Decimal starting at 0D, so amounts keep exact cents.
    ''' </summary>
    Public feeReceived As Decimal = 0D
    Public approved As Boolean = False
    Public voucherNumber As String = String.Empty
    Public amount As Decimal = 0D
    Public status As String = String.Empty
    Public used As Boolean = False
    ''' <summary>
    ''' All four date fields start at 1 January 1900 rather than Nothing.
    ''' </summary>
    Public sentDate As Date = CDate("1900-01-01")
    Public notes As String = String.Empty
    Public spayNeuterDate As Date = CDate("1900-01-01")
    Public clinic As String = String.Empty
    Public checkNumber As String = String.Empty
    Public datePaid As Date = CDate("1900-01-01")
    Public amountPaid As Decimal = 0D

End Class
