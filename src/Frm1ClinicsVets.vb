''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1ClinicsVets
    Inherits Form

    Public Sub New()
        Name = "Frm1ClinicsVets"
        Text = "Frm1ClinicsVets"
    End Sub

End Class
