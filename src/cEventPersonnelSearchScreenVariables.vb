''' <summary>
''' Shared fields holding the event personnel search screen's text inputs. One copy is seen by every
''' caller.
''' </summary>
Public Class cEventPersonnelSearchScreenVariables
    Public Shared active As Boolean = False
    Public Shared lastNameText As String = String.Empty
    Public Shared firstNameText As String = String.Empty
    Public Shared eventText As String = String.Empty
    Public Shared roleText As String = String.Empty
    Public Shared sponsorshipText As String = String.Empty
    Public Shared auctionItemsText As String = String.Empty
    Public Shared notesText As String = String.Empty

End Class
