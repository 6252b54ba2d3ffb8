''' <summary>
''' Shared fields keep one process-wide set of membership search values; every string starts empty
''' and active starts False until assigned.
''' </summary>
Public Class cMembershipSearchScreenVariables

    Public Shared active As Boolean = False

    Public Shared lastName As String = String.Empty
    Public Shared firstName As String = String.Empty
    Public Shared zip As String = String.Empty
    Public Shared type As String = String.Empty
    Public Shared email As String = String.Empty
    Public Shared notes As String = String.Empty

End Class
