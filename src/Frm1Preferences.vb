''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Preferences
    Inherits Form

    Public Sub New()
        Name = "Frm1Preferences"
        Text = "Frm1Preferences"
    End Sub

End Class
