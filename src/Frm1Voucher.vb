''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Voucher
    Inherits Form

    Public Sub New()
        Name = "Frm1Voucher"
        Text = "Frm1Voucher"
    End Sub

End Class
