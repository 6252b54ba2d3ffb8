''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Backup
    Inherits Form

    Public Sub New()
        Name = "Frm1Backup"
        Text = "Frm1Backup"
    End Sub

End Class
