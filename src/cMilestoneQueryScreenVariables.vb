''' <summary>
''' Shared fields hold one process-wide set of milestone query values; strings start empty, both
''' dates start at 1900-01-01 and active False.
''' </summary>
Public Class cMilestoneQueryScreenVariables

    Public Shared active As Boolean = False

    Public Shared animalSingular As String = String.Empty
    Public Shared animalPlural As String = String.Empty
    Public Shared milestone As String = String.Empty
    Public Shared beginDate As Date = "1900-01-01"
    Public Shared endDate As Date = "1900-01-01"

    Public Shared lblResultsText As String = String.Empty
    Public Shared lblTotalDollarsText As String = String.Empty
End Class
