''' <summary>
''' Shared fields hold one process-wide set of membership query values, not one per instance;
''' strings start empty, dates at 1900-01-01, flags False.
''' </summary>
Public Class cMembershipQueryScreenVariables

    Public Shared active As Boolean = False

    Public Shared chkboxOther As Boolean = False
    Public Shared currentFormerExpiringNever As String = String.Empty
    Public Shared type As String = String.Empty
    Public Shared beginDate As Date = "1900-01-01"
    Public Shared endDate As Date = "1900-01-01"
    Public Shared newOrRenewal As String = String.Empty
    Public Shared lblResultsText As String = String.Empty
End Class
