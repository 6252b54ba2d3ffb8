''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SetProcReminders
    Inherits Form

    Public Sub New()
        Name = "Frm1SetProcReminders"
        Text = "Frm1SetProcReminders"
    End Sub

End Class
