''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SpayNeuterReminders
    Inherits Form

    Public Sub New()
        Name = "Frm1SpayNeuterReminders"
        Text = "Frm1SpayNeuterReminders"
    End Sub

End Class
