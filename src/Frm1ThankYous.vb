''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1ThankYous
    Inherits Form

    Public Sub New()
        Name = "Frm1ThankYous"
        Text = "Frm1ThankYous"
    End Sub

End Class
