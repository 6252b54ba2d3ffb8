''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1AdHocs
    Inherits Form

    Public Sub New()
        Name = "Frm1AdHocs"
        Text = "Frm1AdHocs"
    End Sub

End Class
