''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1DeactivateGroup
    Inherits Form

    Public Sub New()
        Name = "Frm1DeactivateGroup"
        Text = "Frm1DeactivateGroup"
    End Sub

End Class
