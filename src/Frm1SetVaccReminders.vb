''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SetVaccReminders
    Inherits Form

    Public Sub New()
        Name = "Frm1SetVaccReminders"
        Text = "Frm1SetVaccReminders"
    End Sub

End Class
