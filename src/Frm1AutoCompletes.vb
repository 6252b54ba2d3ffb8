''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1AutoCompletes
    Inherits Form

    Public Sub New()
        Name = "Frm1AutoCompletes"
        Text = "Frm1AutoCompletes"
    End Sub

End Class
