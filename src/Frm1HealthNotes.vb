''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1HealthNotes
    Inherits Form

    Public Sub New()
        Name = "Frm1HealthNotes"
        Text = "Frm1HealthNotes"
    End Sub

End Class
