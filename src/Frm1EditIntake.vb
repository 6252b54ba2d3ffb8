''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EditIntake
    Inherits Form

    Public Sub New()
        Name = "Frm1EditIntake"
        Text = "Frm1EditIntake"
    End Sub

End Class
