''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1VoucherQuery
    Inherits Form

    Public Sub New()
        Name = "Frm1VoucherQuery"
        Text = "Frm1VoucherQuery"
    End Sub

End Class
