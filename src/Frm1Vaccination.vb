''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Vaccination
    Inherits Form

    Public Sub New()
        Name = "Frm1Vaccination"
        Text = "Frm1Vaccination"
    End Sub

End Class
