''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1AnimalTypes
    Inherits Form

    Public Sub New()
        Name = "Frm1AnimalTypes"
        Text = "Frm1AnimalTypes"
    End Sub

End Class
