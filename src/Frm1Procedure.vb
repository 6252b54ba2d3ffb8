''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Procedure
    Inherits Form

    Public Sub New()
        Name = "Frm1Procedure"
        Text = "Frm1Procedure"
    End Sub

End Class
