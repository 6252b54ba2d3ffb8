''' <summary>
''' Shared milestone values kept process-wide; amount is a String, not a number, and the date starts
''' at 1900-01-01.
''' </summary>
Public Class cMilestoneScreenVariables

    Public Shared active As Boolean = False

    Public Shared milestone As String = String.Empty
    Public Shared milestoneDate As Date = "1900-01-01"
    Public Shared notes As String = String.Empty
    Public Shared amount As String = String.Empty
End Class
