''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SingleVaccination
    Inherits Form

    Public Sub New()
        Name = "Frm1SingleVaccination"
        Text = "Frm1SingleVaccination"
    End Sub

End Class
