''' <summary>
''' Shared fields that keep the event query screen's choices, date range and result text. The dates
''' start at 1 January 1900.
''' </summary>
Public Class cEventQueryScreenVariables
    Public Shared active As Boolean = False
    Public Shared typeOfPersonnel As String = String.Empty
    Public Shared rbType As Integer = 0
    Public Shared beginDate As Date = CDate("1900-01-01")
    Public Shared endDate As Date = CDate("1900-01-01")
    Public Shared newOrRenewal As String = String.Empty
    Public Shared lblResultsText As String = String.Empty

End Class
