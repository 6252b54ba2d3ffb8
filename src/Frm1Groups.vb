''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Groups
    Inherits Form

    Public Sub New()
        Name = "Frm1Groups"
        Text = "Frm1Groups"
    End Sub

End Class
