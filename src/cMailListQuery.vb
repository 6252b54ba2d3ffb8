''' <summary>
''' Shared settings for a mail list query: six Boolean filters on PCO records, three Integer values
''' and an additionalFilters flag, all shared by every caller.
''' </summary>
Public Class cMailListQuery
    Public Shared PCOsOnMailList As Boolean = False
    Public Shared PCOsNotOnMailList As Boolean = False
    Public Shared PCOsWithIncompleteAddress As Boolean = False
    Public Shared PCOsWithNoEmailAddress As Boolean = False
    Public Shared PCOsWithInvalidEmailAddressFormat As Boolean = False
    Public Shared PCOsOnMailListAndWithValidEmailAddress As Boolean = False
    ''' <summary>
    ''' These three counters start at zero.
    ''' </summary>
    Public Shared addedToDatabase As Integer = 0
    Public Shared adoptedAnAnimal As Integer = 0
    Public Shared madeADonation As Integer = 0
    Public Shared additionalFilters As Boolean = False
End Class
