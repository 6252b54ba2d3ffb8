''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1HealthNote
    Inherits Form

    Public Sub New()
        Name = "Frm1HealthNote"
        Text = "Frm1HealthNote"
    End Sub

End Class
