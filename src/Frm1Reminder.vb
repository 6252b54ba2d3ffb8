''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Reminder
    Inherits Form

    Public Sub New()
        Name = "Frm1Reminder"
        Text = "Frm1Reminder"
    End Sub

End Class
