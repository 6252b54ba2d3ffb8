''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EditAnimal
    Inherits Form

    Public Sub New()
        Name = "Frm1EditAnimal"
        Text = "Frm1EditAnimal"
    End Sub

End Class
