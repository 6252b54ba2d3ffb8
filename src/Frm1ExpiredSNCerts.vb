''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1ExpiredSNCerts
    Inherits Form

    Public Sub New()
        Name = "Frm1ExpiredSNCerts"
        Text = "Frm1ExpiredSNCerts"
    End Sub

End Class
