''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1User
    Inherits Form

    Public Sub New()
        Name = "Frm1User"
        Text = "Frm1User"
    End Sub

End Class
