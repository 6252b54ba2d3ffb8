''' <summary>
''' Holds a new rescue's settings as auto-properties. active starts True, ID starts at 0,
''' dateEntered is a nullable date that starts as Nothing, and strings without an initializer also
''' start as Nothing. dateActive returns Date.Now on each read, with the time of day.
''' </summary>
Public Class cNewRescue

    Public Property ID As Short
    Public Property rescueAcronym As String = String.Empty
    Public Property userID As String = String.Empty
    Public Property active As Boolean = True
    Public Property dateEntered As Date?
    Public Property email As String
    Public Property website As String
    Public Property facebook As String
    Public Property petfinder As String
    Public Property twitter As String
    Public Property rescueGroupsID As String
    Public Property taxIDNo As String
    Public Property userName As String

    Public ReadOnly Property dateActive As Date
        Get
            dateActive = Date.Now
        End Get
    End Property

End Class
