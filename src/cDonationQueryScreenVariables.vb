''' <summary>
''' Shared fields that keep the donation query screen's inputs and result text, shared by all
''' callers.
''' </summary>
Public Class cDonationQueryScreenVariables
    Public Shared active As Boolean = False
    ''' <summary>
    ''' These two dates have no initializer, so they start at the Date default.
    ''' </summary>
    Public Shared beginDate As Date
    Public Shared endDate As Date
    Public Shared amount As Boolean = False
    Public Shared count As Boolean = False
    Public Shared electronic As Boolean = False
    Public Shared inKind As Boolean = False
    Public Shared all As Boolean = False
    Public Shared lblResultsText As String = String.Empty

End Class
