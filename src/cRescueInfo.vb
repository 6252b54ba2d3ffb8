''' <summary>
''' Holds one rescue's record as auto-implemented properties: name, address and contact text, web
''' and listing identifiers, a tax number and a connection string. Only active has a default, True,
''' and dateEntered is nullable, so it can stay unset.
''' </summary>
Public Class cRescueInfo
    Property ID As Short
    Property rescueAcronym As String
    Property active As Boolean = True
    Property dateEntered As Date?
    Property enteredBy As String
    Property animalCategory As String
    Property rescueName As String
    Property street As String
    Property city As String
    Property state As String
    Property zip As String
    Property phone As String
    Property fax As String
    Property email As String
    Property website As String
    Property facebook As String
    Property petfinder As String
    Property twitter As String
    Property rescueGroupsID As String
    Property taxIDNo As String
    Property connectionString As String
    Property petfinderID As String

End Class
