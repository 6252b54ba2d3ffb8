''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Procedures
    Inherits Form

    Public Sub New()
        Name = "Frm1Procedures"
        Text = "Frm1Procedures"
    End Sub

End Class
