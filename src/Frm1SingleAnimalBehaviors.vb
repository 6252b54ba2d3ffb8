''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SingleAnimalBehaviors
    Inherits Form

    Public Sub New()
        Name = "Frm1SingleAnimalBehaviors"
        Text = "Frm1SingleAnimalBehaviors"
    End Sub

End Class
