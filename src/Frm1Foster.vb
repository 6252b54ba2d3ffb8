''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Foster
    Inherits Form

    Public Sub New()
        Name = "Frm1Foster"
        Text = "Frm1Foster"
    End Sub

End Class
