''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1DonationQuery
    Inherits Form

    Public Sub New()
        Name = "Frm1DonationQuery"
        Text = "Frm1DonationQuery"
    End Sub

End Class
