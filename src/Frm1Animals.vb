''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Animals
    Inherits Form

    Public Sub New()
        Name = "Frm1Animals"
        Text = "Frm1Animals"
    End Sub

End Class
