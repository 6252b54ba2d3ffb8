''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Donations
    Inherits Form

    Public Sub New()
        Name = "Frm1Donations"
        Text = "Frm1Donations"
    End Sub

End Class
