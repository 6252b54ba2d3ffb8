''' <summary>
''' Shared fields that keep the health query screen's animal, date range and record type. The dates
''' start at 1 January 1900.
''' </summary>
Public Class cHealthQueryScreenVariables
    Public Shared active As Boolean = False
    Public Shared animal As String = String.Empty
    Public Shared beginDate As Date = CDate("1900-01-01")
    Public Shared endDate As Date = CDate("1900-01-01")
    Public Shared recordType As String = String.Empty
    Public Shared animalSingular As String = String.Empty
    Public Shared animalPlural As String = String.Empty

End Class
