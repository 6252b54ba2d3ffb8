''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1BackupDetail
    Inherits Form

    Public Sub New()
        Name = "Frm1BackupDetail"
        Text = "Frm1BackupDetail"
    End Sub

End Class
