''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1VoucherSearch
    Inherits Form

    Public Sub New()
        Name = "Frm1VoucherSearch"
        Text = "Frm1VoucherSearch"
    End Sub

End Class
