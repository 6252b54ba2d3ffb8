''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1SingleProcedure
    Inherits Form

    Public Sub New()
        Name = "Frm1SingleProcedure"
        Text = "Frm1SingleProcedure"
    End Sub

End Class
