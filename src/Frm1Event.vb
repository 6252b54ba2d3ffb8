''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Event
    Inherits Form

    Public Sub New()
        Name = "Frm1Event"
        Text = "Frm1Event"
    End Sub

End Class
