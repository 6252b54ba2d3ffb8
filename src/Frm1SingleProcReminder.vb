''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SingleProcReminder
    Inherits Form

    Public Sub New()
        Name = "Frm1SingleProcReminder"
        Text = "Frm1SingleProcReminder"
    End Sub

End Class
