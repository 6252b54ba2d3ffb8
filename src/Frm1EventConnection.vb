''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EventConnection
    Inherits Form

    Public Sub New()
        Name = "Frm1EventConnection"
        Text = "Frm1EventConnection"
    End Sub

End Class
