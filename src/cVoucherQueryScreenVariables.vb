''' <summary>
''' Shared fields that keep the voucher query screen's animal, gender, category and date range.
''' </summary>
Public Class cVoucherQueryScreenVariables
    Public Shared active As Boolean = False
    Public Shared animal As String = String.Empty
    Public Shared gender As String = String.Empty
    ''' <summary>
    ''' This holds the text "False", not a Boolean.
    ''' </summary>
    Public Shared voucherCategory As String = "False"
    Public Shared beginDate As Date = CDate("1900-01-01")
    Public Shared endDate As Date = CDate("1900-01-01")

End Class
