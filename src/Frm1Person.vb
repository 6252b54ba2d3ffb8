''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Person
    Inherits Form

    Public Sub New()
        Name = "Frm1Person"
        Text = "Frm1Person"
    End Sub

End Class
