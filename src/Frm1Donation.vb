''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Donation
    Inherits Form

    Public Sub New()
        Name = "Frm1Donation"
        Text = "Frm1Donation"
    End Sub

End Class
