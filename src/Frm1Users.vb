''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Users
    Inherits Form

    Public Sub New()
        Name = "Frm1Users"
        Text = "Frm1Users"
    End Sub

End Class
