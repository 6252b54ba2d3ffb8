''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Attachments
    Inherits Form

    Public Sub New()
        Name = "Frm1Attachments"
        Text = "Frm1Attachments"
    End Sub

End Class
