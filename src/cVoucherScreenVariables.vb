''' <summary>
''' Shared fields that keep the voucher entry screen's values between uses.
''' </summary>
Public Class cVoucherScreenVariables
    Public Shared active As Boolean = False
    Public Shared personID As Long = 0      ' Integer
    Public Shared appReceivedDate As Date = CDate("1900-01-01")
    Public Shared petsName As String = String.Empty
    Public Shared animal As String = String.Empty
    Public Shared gender As String = String.Empty
    ''' <summary>
    ''' This field and those below hold plain strings, so callers convert them to the types named in
    ''' the trailing comments.
    ''' </summary>
    Public Shared feeReceived As String = String.Empty      'Boolean
    Public Shared approved As String = String.Empty         'Boolean
    Public Shared voucherNumber As String = String.Empty    ' Long
    Public Shared amount As String = String.Empty           'Decimal
    Public Shared sentDate As String = String.Empty         'Boolean
    Public Shared notes As String = String.Empty

End Class
