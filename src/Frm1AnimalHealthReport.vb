''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1AnimalHealthReport
    Inherits Form

    Public Sub New()
        Name = "Frm1AnimalHealthReport"
        Text = "Frm1AnimalHealthReport"
    End Sub

End Class
