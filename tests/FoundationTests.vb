''' <summary>
''' The start: logging in through Frm1Login opens Home with the user's and rescue's globals and
''' Home's reminder counts.
''' </summary>
Public Class FoundationTests

    ''' <summary>
    ''' xUnit creates a new instance for every test, so this constructor gives each test its own
    ''' FreshDatabase, and the counts and globals asserted below assume that starting state.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    <Fact>
    Public Sub LoginOpensHomeWithWelcomeAndGlobals()
        ' LogIn with no arguments is the successful path: afterwards the login form is expected to
        ' be disposed, Home to be open, and the user and rescue globals to be filled in.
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
        ' A wrong password for a known user and an unknown name give different messages, and no
        ' Home opens after a refusal.
        Dim loginForm = LogIn("admin", "wrong")
        Assert.Equal("Invalid Password", loginForm.lblMessage.Text)
        Assert.Null(OpenForm(Of Frm1Home)())
        loginForm = LogIn("nobody", "wrong")
        Assert.Equal("Invalid User", loginForm.lblMessage.Text)
        ' The practice account is a known user, because its wrong password reports "Invalid
        ' Password" and not "Invalid User".
        loginForm = LogIn("practice", "wrong")
        Assert.Equal("Invalid Password", loginForm.lblMessage.Text)
        ' A good default login after the refusals still opens Home on the main database, so a
        ' failed practice attempt leaves no database choice behind.
        LogIn()
        Assert.NotNull(OpenForm(Of Frm1Home)())
        Assert.Equal("zalrinix.db", g_DatabaseName)
        Assert.DoesNotContain("Practice", g_connShelterConnectionString)
    End Sub

    <Fact>
    Public Sub PracticeUserLogsIntoThePracticeDatabase()
        LogIn("practice")
        Assert.NotNull(OpenForm(Of Frm1Home)())
        Assert.Equal("zalrinixPractice.db", g_DatabaseName)
        Assert.Contains("zalrinixPractice.db", g_connShelterConnectionString)
    End Sub

    <Fact>
    Public Sub HomeShowsTheReminderCountsFromTheDatabase()
        ' Dates are stored as yyyy-MM-dd text, so today is formatted the same way for the inserted
        ' rows to match Home's counts for today.
        Dim today = Date.Today.ToString("yyyy-MM-dd")
        Query("INSERT INTO animals_Table (ID, rescueID, animalID, animal, animalName, available) VALUES (5, 1, 5, 'Dog', 'Rex', 1)")
        Query("INSERT INTO animalHealth_Table (animalID, type, kind, dueDate, reminder, status) VALUES (5, 'Vaccination', 'Rabies', @p0, 1, 'Pending')", today)
        Query("INSERT INTO meds_Table (animalID, medicineName, thisDosageAndPrescription, notes, dueDate, administered) VALUES (5, 'Drops', '1 ml', '', @p0, 0)", today)
        Query("INSERT INTO people_Table (ID, rescueID, firstName, lastName) VALUES (2, 1, 'Ann', 'Lee')")
        Query("INSERT INTO donations_Table (personID, donationDate, amount, thankYou) VALUES (2, @p0, 10, 0)", today)
        ' Pending thank yous come from two tables: the unthanked donation and this event personnel
        ' row with thankYou 0 make the expected count of 2.
        Query("INSERT INTO eventsPersonnel_Table (personID, eventID, role, amount, thankYou) VALUES (2, 1, 'Donor', 5, 0)")
        ' not counted: a med due another day, a donation already thanked
        Query("INSERT INTO meds_Table (animalID, medicineName, thisDosageAndPrescription, notes, dueDate, administered) VALUES (5, 'Drops', '1 ml', '', '2030-01-01', 0)")
        ' The already-thanked donation and the med due in 2030 are inserted too, so the counts
        ' below also show what Home leaves out.
        Query("INSERT INTO donations_Table (personID, donationDate, amount, thankYou) VALUES (2, @p0, 20, 1)", today)
        ' The rows are inserted before logging in, so Home's button captions are built from them
        ' when Home opens.
        Dim home = LogInHome()
        ' Vaccinations count 1 from the single Pending health row with reminder 1 due today, and
        ' Today's Meds counts only the unadministered med due today.
        Assert.Equal("Vaccinations and Procedures - 1", home.BtnVaccProcReminders.Text)
        Assert.Equal("Pending Thank Yous - 2", home.BtnPendingTYs.Text)
        Assert.Equal("Today's Meds - 1", home.BtnTodaysMedsReminders.Text)
    End Sub

End Class
