''' <summary>
''' Shared fields that keep the donation search screen's name, type and notes inputs for all
''' callers.
''' </summary>
Public Class cDonationSearchScreenVariables
    Public Shared active As Boolean = False
    Public Shared lastName As String = String.Empty
    Public Shared firstName As String = String.Empty
    Public Shared electronic As Boolean = False
    Public Shared inKind As Boolean = False
    Public Shared notestext As String = String.Empty
End Class
