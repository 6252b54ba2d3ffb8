''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1DeletePerson
    Inherits Form

    Public Sub New()
        Name = "Frm1DeletePerson"
        Text = "Frm1DeletePerson"
    End Sub

End Class
