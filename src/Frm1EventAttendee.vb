''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1EventAttendee
    Inherits Form

    Public Sub New()
        Name = "Frm1EventAttendee"
        Text = "Frm1EventAttendee"
    End Sub

End Class
