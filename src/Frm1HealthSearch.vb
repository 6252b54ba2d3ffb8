''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1HealthSearch
    Inherits Form

    Public Sub New()
        Name = "Frm1HealthSearch"
        Text = "Frm1HealthSearch"
    End Sub

End Class
