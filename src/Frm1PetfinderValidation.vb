''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1PetfinderValidation
    Inherits Form

    Public Sub New()
        Name = "Frm1PetfinderValidation"
        Text = "Frm1PetfinderValidation"
    End Sub

End Class
