''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1VoucherClose
    Inherits Form

    Public Sub New()
        Name = "Frm1VoucherClose"
        Text = "Frm1VoucherClose"
    End Sub

End Class
