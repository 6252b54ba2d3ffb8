''' <summary>
''' Bare screen: it stands so that the program compiles and its opener can show it; it has no controls yet.
''' </summary>
Public Class Frm1Diary
    Inherits Form

    Public Sub New()
        Name = "Frm1Diary"
        Text = "Frm1Diary"
    End Sub

End Class
