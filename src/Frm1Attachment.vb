''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Attachment
    Inherits Form

    Public Sub New()
        Name = "Frm1Attachment"
        Text = "Frm1Attachment"
    End Sub

End Class
