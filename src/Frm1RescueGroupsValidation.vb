''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1RescueGroupsValidation
    Inherits Form

    Public Sub New()
        Name = "Frm1RescueGroupsValidation"
        Text = "Frm1RescueGroupsValidation"
    End Sub

End Class
