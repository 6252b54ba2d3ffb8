Public Class RemindersTests
    Public Sub New()
        FreshDatabase()
    End Sub
End Class
