''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Surrender
    Inherits Form

    Public Sub New()
        Name = "Frm1Surrender"
        Text = "Frm1Surrender"
    End Sub

End Class
