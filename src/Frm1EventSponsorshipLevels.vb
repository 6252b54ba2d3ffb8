''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EventSponsorshipLevels
    Inherits Form

    Public Sub New()
        Name = "Frm1EventSponsorshipLevels"
        Text = "Frm1EventSponsorshipLevels"
    End Sub

End Class
