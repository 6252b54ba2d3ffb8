''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Events
    Inherits Form

    Public Sub New()
        Name = "Frm1Events"
        Text = "Frm1Events"
    End Sub

End Class
