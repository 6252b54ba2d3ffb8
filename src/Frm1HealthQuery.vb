''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1HealthQuery
    Inherits Form

    Public Sub New()
        Name = "Frm1HealthQuery"
        Text = "Frm1HealthQuery"
    End Sub

End Class
