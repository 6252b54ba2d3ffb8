''' <summary>
''' Carries one city abbreviation with its city, state and zip, plus stamps read from globals.
''' rescueID and dateEntered are Shared, so they can be read through the type without an instance,
''' while rescueAcronym and enteredBy need an object.
''' </summary>
Public Class cAddressAutoComplete
    Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym() As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    Shared ReadOnly Property dateEntered() As Date
        Get
            Return Date.Now
        End Get
    End Property

    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public cityAbbrev As String = String.Empty
    Public city As String = String.Empty
    Public state As String = String.Empty
    Public zip As String = String.Empty

End Class
