''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1VoucherExplainer
    Inherits Form

    Public Sub New()
        Name = "Frm1VoucherExplainer"
        Text = "Frm1VoucherExplainer"
    End Sub

End Class
