''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Animal
    Inherits Form

    Public Sub New()
        Name = "Frm1Animal"
        Text = "Frm1Animal"
    End Sub

End Class
