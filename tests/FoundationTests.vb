''' <summary>
''' The start: logging in through Frm1Login opens Home with the user's and rescue's globals and
''' Home's reminder counts.
''' </summary>
Public Class FoundationTests

    Public Sub New()
        FreshDatabase()
    End Sub

    <Fact>
    Public Sub LoginOpensHomeWithWelcomeAndGlobals()
        Dim loginForm = LogIn()
        Dim home = OpenForm(Of Frm1Home)()
        Assert.NotNull(home)
        Assert.True(loginForm.IsDisposed)
        Assert.Equal("Welcome Administrator", home.lblMessage.Text)
        Assert.Equal("admin", g_userID)
        Assert.Equal(1, g_rescueID)
        Assert.Equal("Example Rescue", g_rescueName)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndUnknownUserAreRefused()
        Dim loginForm = LogIn("admin", "wrong")
        Assert.Equal("Invalid Password", loginForm.lblMessage.Text)
        Assert.Null(OpenForm(Of Frm1Home)())
        loginForm = LogIn("nobody", "wrong")
        Assert.Equal("Invalid User", loginForm.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PracticeUserLogsIntoThePracticeDatabase()
        LogIn("practice")
        Assert.NotNull(OpenForm(Of Frm1Home)())
        Assert.Equal("zalrinixPractice.db", g_DatabaseName)
        Assert.Contains("zalrinixPractice.db", g_connShelterConnectionString)
    End Sub

End Class
