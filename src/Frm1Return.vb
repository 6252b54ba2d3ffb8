''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Return
    Inherits Form

    Public Sub New()
        Name = "Frm1Return"
        Text = "Frm1Return"
    End Sub

End Class
