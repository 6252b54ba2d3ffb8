''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Prescription
    Inherits Form

    Public Sub New()
        Name = "Frm1Prescription"
        Text = "Frm1Prescription"
    End Sub

End Class
