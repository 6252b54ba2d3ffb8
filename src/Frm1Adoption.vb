''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Adoption
    Inherits Form

    Public Sub New()
        Name = "Frm1Adoption"
        Text = "Frm1Adoption"
    End Sub

End Class
