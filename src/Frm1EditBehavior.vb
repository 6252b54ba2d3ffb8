''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EditBehavior
    Inherits Form

    Public Sub New()
        Name = "Frm1EditBehavior"
        Text = "Frm1EditBehavior"
    End Sub

End Class
