Imports System.Reflection

''' <summary>
''' Home and administration: Home's buttons, menus, counts and Close; login's forgotten password;
''' password change; organisation info; users; preferences; backups; cities; clinics and vets;
''' the searches/queries/reports hub.
''' </summary>
Public Class HomeAdminTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test method, so this constructor calls
    ''' FreshDatabase before every test, and rows that one test inserts (users, cities, membership
    ''' types) are not seen by another test.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>
    ''' These three wrappers pass straight through to the shared helpers in SetupListsTests, so both
    ''' test classes click controls, find screens and select grid rows the same way.
    ''' </summary>
    Private Shared Sub ClickOn(form As Form, controlName As String)
        SetupListsTests.ClickOn(form, controlName)
    End Sub

    Private Shared Function Screen(name As String) As Form
        Return SetupListsTests.Screen(name)
    End Function

    Private Shared Sub SelectRow(grid As DataGridView, text As String)
        SetupListsTests.SelectRow(grid, text)
    End Sub

    Private Shared Sub CloseAllBut(keep As Form)
        ' The open forms are copied with ToList before any is disposed, because disposing a form
        ' removes it from Application.OpenForms and enumerating that collection while it changes
        ' could fail.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot keep).ToList()
            f.Dispose()
        Next
        Pump()
    End Sub

    Private Shared Sub ClickLink(link As LinkLabel)
        ' OnLinkClicked is protected, so it is reached through reflection with NonPublic binding.
        ' Passing the label's first link raises LinkClicked as a real click would, so the label
        ' must hold at least one link.
        link.GetType().GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Pump()
    End Sub

    ''' <summary>Clicks each control and returns the names of the screens it opened.</summary>
    Private Shared Function ClickEach(owner As Form, controls As IEnumerable(Of Object)) As List(Of String)
        Dim failures As New List(Of String)
        For Each c In controls
            ' Each target is either a Control or a ToolStripItem, and its name is read through
            ' whichever of the two it is. Any other type would throw an InvalidCastException here.
            Dim name = If(TypeOf c Is Control, CType(c, Control).Name, CType(c, ToolStripItem).Name)
            ' The forms open before the click are snapshotted; any form found after the click but
            ' not in this list is one the click opened.
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            ' Messages are cleared for each control so that a "Navigation Error" recorded for an
            ' earlier control is not charged to this one.
            MessagesShown.Clear()
            ' Anything that is not a Button is cast to ToolStripMenuItem, so the list passed in
            ' must hold only those two kinds of object.
            If TypeOf c Is Button Then CType(c, Button).PerformClick() Else CType(c, ToolStripMenuItem).PerformClick()
            Pump()
            ' Message boxes (form type named MessageBoxForm) do not count as opened screens, so a
            ' click that only shows a message still fails.
            Dim opened = Application.OpenForms.Cast(Of Form)().Where(Function(f) Not before.Contains(f) AndAlso f.GetType().Name <> "MessageBoxForm").ToList()
            ' A control fails if it opened no new screen, or if it opened one but a "Navigation
            ' Error" message was recorded.
            If opened.Count = 0 OrElse MessageShown("Navigation Error") Then failures.Add(name)
            ' Every form except the owner is disposed, so the next control is clicked from the
            ' same starting state.
            CloseAllBut(owner)
        Next
        Return failures
    End Function

    <Fact>
    Public Sub HomeButtonsAndMenusReachTheirScreens()
        Dim home = LogInHome()
        ' With no membership type in the fresh database, the Memberships button must report this
        ' on Home's label and open nothing.
        home.BtnMemberships.PerformClick()
        Assert.Equal("No membership types exist", home.lblMessage.Text)
        Assert.Null(OpenForm(Of Frm1Memberships)())
        ' A type is inserted so that the Memberships button opens its screen during the sweep
        ' below.
        Query("INSERT INTO membershipTypes_Table (rescueID, membershipType) VALUES (1, 'Family')")
        ' These names are compared with property names, so they must match the control names
        ' exactly; BtnAdHocs is also checked to be hidden at the end.
        Dim skip = {"BtnClose", "BtnHelp", "BtnUserGuide", "BtnAdHocs", "HomeToolStripMenuItem", "UserGuideToolStripMenuItem"}
        Dim targets As New List(Of Object)
        ' Visual Basic exposes controls declared WithEvents as properties, so reflecting over
        ' Frm1Home's declared properties finds its buttons and menu items. DeclaredOnly keeps out
        ' the properties Form inherits.
        For Each p In GetType(Frm1Home).GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If skip.Contains(p.Name) Then Continue For
            Dim value = p.GetValue(home)
            ' Only menu items without drop-down children are kept, since a parent item only opens
            ' its submenu.
            If TypeOf value Is Button OrElse (TypeOf value Is ToolStripMenuItem AndAlso CType(value, ToolStripMenuItem).DropDownItems.Count = 0) Then
                targets.Add(value)
            End If
        Next
        ' This guards the reflection itself: a count above 80 shows the sweep really covered Home,
        ' and the failure message reports the count actually found.
        Assert.True(targets.Count > 80, targets.Count.ToString)
        ' ClickEach returns the names of the controls that failed, so an empty list means every
        ' button and leaf menu item reached a screen.
        Assert.Empty(ClickEach(home, targets))
        Assert.False(home.BtnAdHocs.Visible)
    End Sub

    <Fact>
    Public Sub HomeCloseAsksFirstAndSurvivesAClosedInputForm()
        Dim home = LogInHome()
        ' A password change form is opened first, so that Close is tried while another input form
        ' is open.
        home.BtnChangePassword.PerformClick()
        Dim passwordChange = OpenForm(Of Frm1PasswordChange)()
        ' Answering No to the exit question keeps Home alive, which the final assertion relies on.
        MessageBoxAnswer = DialogResult.No
        home.BtnClose.PerformClick()
        Assert.True(MessageShown("Exit ZALRINIX?"))
        ' The input form is closed before the second Close. Home's Close must then still ask its
        ' question without an "Error Occurred" message.
        passwordChange.BtnClose.PerformClick()
        MessagesShown.Clear()
        home.BtnClose.PerformClick()
        Assert.True(MessageShown("Exit ZALRINIX?"))
        Assert.False(MessageShown("Error Occurred"))
        Assert.False(home.IsDisposed)
    End Sub

    <Fact>
    Public Sub ForgottenPasswordIsChangedFromTheLoginScreen()
        ' The login form is built directly instead of through LogInHome, because this test starts
        ' before anyone has logged in.
        Dim loginForm As New Frm1Login
        loginForm.Show()
        Pump()
        ' The user ID is filled in before the link is clicked. It is later expected back on the
        ' login form after the password is saved.
        loginForm.TxtboxUserID.Text = "admin"
        ClickLink(loginForm.LnklblForgottenPassword)
        Dim passwordChange = OpenForm(Of Frm1PasswordChange)()
        ' When it is opened from the login screen, the password change form labels its field "New
        ' Password".
        Assert.Equal("New Password", passwordChange.lblPassword.Text)
        passwordChange.TxtboxPassword.Text = "secret1"
        passwordChange.TxtboxConfirm.Text = "secret1"
        passwordChange.BtnSave.PerformClick()
        ' The login form is fetched again after Save, and it must show the result message and keep
        ' the user ID that was typed.
        loginForm = OpenForm(Of Frm1Login)()
        Assert.Equal("Password Changed", loginForm.lblMessage.Text)
        Assert.Equal("admin", loginForm.TxtboxUserID.Text)
        loginForm.TxtboxPassword.Text = "secret1"
        loginForm.BtnLogin.PerformClick()
        Assert.NotNull(OpenForm(Of Frm1Home)())
    End Sub

    <Fact>
    Public Sub PasswordChangeFromHomeStoresNamePhoneEmailAndPassword()
        Dim home = LogInHome()
        home.BtnChangePassword.PerformClick()
        Dim passwordChange = OpenForm(Of Frm1PasswordChange)()
        passwordChange.TxtboxPassword.Text = "secret1"
        ' The mismatched confirmation is rejected first. The name, phone and email boxes must stay
        ' enabled so they can be filled in on the same visit.
        passwordChange.TxtboxConfirm.Text = "secret2"
        passwordChange.BtnSave.PerformClick()
        Assert.Equal("Password and Password Confirmation are different", passwordChange.lblMessage.Text)
        Assert.True(passwordChange.TxtboxName.Enabled AndAlso passwordChange.TxtboxPhone.Enabled AndAlso passwordChange.TxtboxEmail.Enabled)
        passwordChange.TxtboxName.Text = "Pat Admin"
        passwordChange.TxtboxPhone.Text = "555-0199"
        passwordChange.TxtboxEmail.Text = "pat@example.org"
        passwordChange.TxtboxConfirm.Text = "secret1"
        passwordChange.BtnSave.PerformClick()
        home = OpenForm(Of Frm1Home)()
        Assert.Equal("Password Changed", home.lblMessage.Text)
        Dim row = Query("SELECT userName, phone, email, userPassword FROM users_Table WHERE userID = 'admin'").Rows(0)
        ' Each column is converted with CStr, so the four values are compared as strings in the
        ' column order of the SELECT.
        Assert.Equal({"Pat Admin", "555-0199", "pat@example.org", "secret1"}, row.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub OrganisationInfoIsSavedAndKeepsItsRescueGroupsID()
        ' rescueGroupsID is set before the screen opens, so the test can show that saving the
        ' organisation info leaves this column unchanged.
        Query("UPDATE rescue_Table SET rescueGroupsID = 'RG-77'")
        Dim home = LogInHome()
        home.BtnOrganizationalInfo.PerformClick()
        Dim info = OpenForm(Of Frm1RescueInfo)()
        Assert.Equal("Example Rescue", info.TxtboxRescueName.Text)
        info.TxtboxRescueName.Text = "Second Chance Rescue"
        info.TxtboxWebsite.Text = "no such page"
        ' A website that is not a valid page makes the link report "Page not available" on the
        ' form's own label.
        ClickLink(info.lnklblWebsite)
        Assert.Equal("Page not available", info.lblMessage.Text)
        info.BtnSave.PerformClick()
        home = OpenForm(Of Frm1Home)()
        Assert.Equal("Organization info modified", home.lblMessage.Text)
        ' Home's identification label must begin with the new name, so Home shows the saved value
        ' after returning.
        Assert.StartsWith("Second Chance Rescue", home.lblObjectIdentification.Text)
        Dim row = Query("SELECT rescueName, rescueGroupsID FROM rescue_Table WHERE ID = 1").Rows(0)
        Assert.Equal("Second Chance Rescue", row(0))
        Assert.Equal("RG-77", row(1))
    End Sub

    <Fact>
    Public Sub UserAddedInUsersLogsIn()
        Dim home = LogInHome()
        home.BtnUsers.PerformClick()
        Dim users = OpenForm(Of Frm1Users)()
        ' The fresh database starts with exactly one user.
        Assert.Equal(1, users.dgvUsers.Rows.Count)
        users.BtnAddNew.PerformClick()
        Dim user = OpenForm(Of Frm1User)()
        user.TxtboxName.Text = "Ann Lee"
        ' The existing ID is reused to reach the duplicate check. Because the passwords differ at
        ' first, the order of the two messages shows that the password check runs before the ID
        ' check.
        user.TxtboxUserID.Text = "admin"
        user.TxtboxPassword.Text = "pw1"
        user.TxtboxConfirm.Text = "pw2"
        user.BtnSave.PerformClick()
        Assert.Equal("Password and Password Confirmation are different", user.lblMessage.Text)
        user.TxtboxConfirm.Text = "pw1"
        user.BtnSave.PerformClick()
        Assert.Equal("User ID admin is already in use by Administrator", user.lblMessage.Text)
        ' A rejected save must leave the logged-in user in g_userID unchanged.
        Assert.Equal("admin", g_userID)
        user.TxtboxUserID.Text = "ann"
        user.CmbboxRole.SelectedItem = "Regular"
        user.BtnSave.PerformClick()
        users = OpenForm(Of Frm1Users)()
        Assert.Equal("Ann Lee saved", users.lblMessage.Text)
        Assert.Equal(2, users.dgvUsers.Rows.Count)

        ' edit: the user's phone
        SelectRow(users.dgvUsers, "ann")
        users.BtnEdit.PerformClick()
        user = OpenForm(Of Frm1User)()
        Assert.Equal("Ann Lee", user.TxtboxName.Text)
        ' Opening another user's record for editing also leaves g_userID as the logged-in user.
        Assert.Equal("admin", g_userID)
        user.TxtboxPhone.Text = "555-0123"
        user.BtnSave.PerformClick()
        Assert.Equal("Ann Lee modified", OpenForm(Of Frm1Users)().lblMessage.Text)
        Assert.Equal("555-0123", Scalar("SELECT phone FROM users_Table WHERE userID = 'ann'"))

        ' All forms are closed before logging in as the new user. That user has the Regular role,
        ' so Users on Home is expected to be disabled.
        CloseAllForms()
        LogIn("ann", "pw1")
        home = OpenForm(Of Frm1Home)()
        Assert.Equal("Welcome Ann Lee", home.lblMessage.Text)
        Assert.False(home.BtnUsers.Enabled)
        ' A new user's Home shows ControlLightLight, the same main-page colour the preferences
        ' screen preselects.
        Assert.Equal(Color.FromName("ControlLightLight"), home.BackColor)
    End Sub

    <Fact>
    Public Sub PreferencesChangeHomesColours()
        Dim home = LogInHome()
        home.BtnPreferences.PerformClick()
        Dim preferences = OpenForm(Of Frm1Preferences)()
        ' ControlLightLight is the preselected main-page colour for the seeded user.
        Assert.Equal("ControlLightLight", preferences.CmbboxMainPagesColor.SelectedItem)
        preferences.CmbboxMainPagesColor.SelectedItem = "LightBlue"
        preferences.CmbboxSubPagesColor.SelectedItem = "Wheat"
        preferences.BtnSave.PerformClick()
        home = OpenForm(Of Frm1Home)()
        Assert.Equal("Preferences saved", home.lblMessage.Text)
        Assert.Equal(Color.LightBlue, home.BackColor)
        Dim row = Query("SELECT mainPagesColor, subPagesColor, flaggedItemsColor FROM users_Table WHERE userID = 'admin'").Rows(0)
        ' Only the two colours chosen change; flaggedItemsColor stays Red.
        Assert.Equal({"LightBlue", "Wheat", "Red"}, row.ItemArray.Select(Function(v) CStr(v)).ToArray())
        home.BtnMedicines.PerformClick()
        ' The sub-page colour applies to other screens such as Medicines, while the main-page
        ' colour applies to Home.
        Assert.Equal(Color.Wheat, OpenForm(Of Frm1Medicines)().BackColor)
    End Sub

    <Fact>
    Public Sub BackupMadeIsListedNotedRestoredAndDeleted()
        ' only the user "testuser" sees Restore
        Query("INSERT INTO users_Table (rescueID, rescueAcronym, userName, phone, email, role, clinicName, active, dateActive, dateInactive, authorizedToMakeBackups, userID, userPassword, mainPagesColor, subPagesColor, flaggedItemsColor, notes) " &
              "VALUES (1, 'DEMO', 'Tester', '', '', 'Administrator', '', 1, '2024-01-01', '1900-01-01', 1, 'testuser', 'pw', 'ControlLightLight', 'Control', 'Red', '')")
        ' The user inserted above is an administrator with authorizedToMakeBackups set to 1, which
        ' is who this test logs in as.
        LogIn("testuser", "pw")
        Dim home = OpenForm(Of Frm1Home)()
        home.BtnBackup.PerformClick()
        Dim backups = OpenForm(Of Frm1Backups)()
        ClickOn(backups, "BtnAddNew")
        Dim backup = OpenForm(Of Frm1Backup)()
        ' A save with no destination is refused with a message and nothing is written.
        backup.BtnSave.PerformClick()
        Assert.Equal("Please select a destination for the backup", backup.lblMessage.Text)
        ' The path is typed without a trailing backslash, but it is stored with one. Joining
        ' backupPath and backupFileName directly therefore gives the backup folder.
        backup.TxtboxBackupPath.Text = "C:\ZALRINIX-Backups"
        backup.TxtboxNotes.Text = "Before the move"
        backup.BtnSave.PerformClick()
        backups = OpenForm(Of Frm1Backups)()
        Assert.StartsWith("Backup Completed to C:\ZALRINIX-Backups\ZALRINIX_", backups.lblMessage.Text)
        Assert.Equal(1, backups.dgvBackups.Rows.Count)
        Dim row = Query("SELECT backupPath, backupFileName, notes FROM backups_Table").Rows(0)
        Dim folder = CStr(row(0)) & CStr(row(1))
        Assert.Equal("C:\ZALRINIX-Backups\", row(0))
        Assert.Equal("Before the move", row(2))
        ' The backup folder must contain a copy of the database file.
        Assert.True(File.Exists(Path.Combine(folder, "zalrinix.db")))

        ' its notes
        backups.dgvBackups.Rows(0).Selected = True
        ClickOn(backups, "BtnEdit")
        Dim detail = OpenForm(Of Frm1BackupDetail)()
        ' The detail screen shows the same folder that the two stored columns join to.
        Assert.Equal(folder, detail.lblFolderValue.Text)
        detail.TxtboxNotes.Text = "Kept"
        detail.BtnSave.PerformClick()
        backups = OpenForm(Of Frm1Backups)()
        Assert.Equal("Backup modified", backups.lblMessage.Text)
        Assert.Equal("Kept", Scalar("SELECT notes FROM backups_Table"))

        ' restore
        backups.dgvBackups.Rows(0).Selected = True
        ' Restore asks for confirmation, and Yes lets it go ahead.
        MessageBoxAnswer = DialogResult.Yes
        backups.BtnRestore.PerformClick()
        backups = OpenForm(Of Frm1Backups)()
        Assert.Equal("Restore Completed to C:\ZALRINIX-Backup Folder.", backups.lblMessage.Text)
        ' The restore writes the database file into a fixed folder, which the message names.
        Assert.True(File.Exists(Path.Combine("C:\ZALRINIX-Backup", "zalrinix.db")))

        ' delete
        backups.dgvBackups.Rows(0).Selected = True
        ' Delete's question is answered with OK rather than Yes.
        MessageBoxAnswer = DialogResult.OK
        ClickOn(backups, "BtnDelete")
        backups = OpenForm(Of Frm1Backups)()
        Assert.Equal("Backup Deleted", backups.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM backups_Table"))
        ' Deleting removes both the backup row and the backup folder on disk.
        Assert.False(Directory.Exists(folder))
    End Sub

    <Fact>
    Public Sub CityAddedEditedAndDeleted()
        ' A second city is seeded before Home opens, so there is a row to edit and a row left for
        ' the list's own Delete.
        Query("INSERT INTO autoComplete_Table (rescueID, cityAbbrev, city, state, zip) VALUES (1, 'oak', 'Oakland', 'CA', '94601')")
        Dim home = LogInHome()
        home.BtnAutoCompletes.PerformClick()
        OpenForm(Of Frm1AutoCompletes)().BtnAddNew.PerformClick()
        Dim city = OpenForm(Of Frm1AutoComplete)()
        ' A blank save reports the abbreviation as the first required field.
        city.BtnSave.PerformClick()
        Assert.Equal("City Abbreviation field is required", city.lblMessage.Text)
        city.TxtboxCityAbbrev.Text = "spr"
        city.TxtboxCity.Text = "Springfield"
        city.TxtboxState.Text = "IL"
        city.TxtboxZip.Text = "62701"
        city.BtnSave.PerformClick()
        Dim list = OpenForm(Of Frm1AutoCompletes)()
        Assert.Equal("City saved", list.lblMessage.Text)
        Assert.Equal("Springfield", Scalar("SELECT city FROM autoComplete_Table WHERE cityAbbrev = 'spr'"))

        ' edit the other city
        SelectRow(list.dgvCities, "oak")
        list.BtnEdit.PerformClick()
        city = OpenForm(Of Frm1AutoComplete)()
        Assert.Equal("Oakland", city.TxtboxCity.Text)
        city.TxtboxZip.Text = "94602"
        city.BtnSave.PerformClick()
        list = OpenForm(Of Frm1AutoCompletes)()
        Assert.Equal("City modified", list.lblMessage.Text)
        Assert.Equal("94602", Scalar("SELECT zip FROM autoComplete_Table WHERE cityAbbrev = 'oak'"))
        ' Editing one city leaves the other city's zip as it was.
        Assert.Equal("62701", Scalar("SELECT zip FROM autoComplete_Table WHERE cityAbbrev = 'spr'"))

        SelectRow(list.dgvCities, "spr")
        list.BtnEdit.PerformClick()
        ' Deleting from the detail screen returns to the list, which shows the deletion message.
        OpenForm(Of Frm1AutoComplete)().BtnDelete.PerformClick()
        Assert.Equal("City(s) Deleted", OpenForm(Of Frm1AutoCompletes)().lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM autoComplete_Table WHERE cityAbbrev = 'spr'"))

        ' several at once from the list
        list = OpenForm(Of Frm1AutoCompletes)()
        SelectRow(list.dgvCities, "oak")
        ' The list's own Delete removes the selected rows without opening the detail screen.
        list.BtnDelete.PerformClick()
        Assert.Equal("City(s) Deleted", list.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM autoComplete_Table"))
    End Sub

    <Fact>
    Public Sub VetAddedToAClinicRenamedAndDeleted()
        ' A clinic is a people_Table row with hospital = 1. ID 7 is fixed so that the vet's
        ' clinicID can be checked against it.
        Query("INSERT INTO people_Table (ID, rescueID, firstName, lastName, hospital) VALUES (7, 1, '', 'Main Street Clinic', 1)")
        Dim home = LogInHome()
        ' The user's clinic is remembered to prove that opening a vet under another clinic does
        ' not overwrite the global g_clinicName.
        Dim usersClinic = g_clinicName
        home.BtnVets.PerformClick()
        Dim list = OpenForm(Of Frm1ClinicsVets)()
        ' With only one clinic, that clinic is already selected when the screen opens.
        Assert.Equal("Main Street Clinic", list.lstboxClinics.SelectedItem)
        list.BtnAddNew.PerformClick()
        Dim vet = OpenForm(Of Frm1ClinicsVet)()
        Assert.Equal("Main Street Clinic", vet.lblClinicNameValue.Text)
        Assert.Equal(usersClinic, g_clinicName)
        ' The vet's name is typed in TxtboxVetType; left blank, the save reports that it is
        ' required.
        vet.BtnSave.PerformClick()
        Assert.Equal("Veterinarian is required", vet.lblMessage.Text)
        vet.TxtboxVetType.Text = "Dr Ames"
        vet.BtnSave.PerformClick()
        list = OpenForm(Of Frm1ClinicsVets)()
        Assert.Equal("Dr Ames saved", list.lblMessage.Text)
        ' The new vet is stored under the selected clinic's people ID. Scalar returns the count as
        ' a Long, hence 7L.
        Assert.Equal(7L, Scalar("SELECT clinicID FROM vets_Table WHERE vetName = 'Dr Ames'"))

        SelectRow(list.dgvVets, "Dr Ames")
        list.BtnEdit.PerformClick()
        vet = OpenForm(Of Frm1ClinicsVet)()
        vet.TxtboxVetType.Text = "Dr Baker"
        vet.BtnSave.PerformClick()
        list = OpenForm(Of Frm1ClinicsVets)()
        Assert.Equal("Dr Baker modified", list.lblMessage.Text)

        SelectRow(list.dgvVets, "Dr Baker")
        list.BtnEdit.PerformClick()
        OpenForm(Of Frm1ClinicsVet)().BtnDelete.PerformClick()
        Assert.Equal("Dr Baker Deleted", OpenForm(Of Frm1ClinicsVets)().lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM vets_Table"))
    End Sub

    <Fact>
    Public Sub SearchesQueriesReportsButtonsReachTheirScreensAndComeBack()
        Dim home = LogInHome()
        home.BtnSQRs.PerformClick()
        Dim hub = OpenForm(Of Frm1SearchesQueriesReports)()
        ' The same reflection as Home's sweep is used, keeping only Buttons and leaving out Close
        ' and Help.
        Dim targets = GetType(Frm1SearchesQueriesReports).GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly).
            Select(Function(p) p.GetValue(hub)).OfType(Of Button)().
            Where(Function(b) b.Name <> "BtnClose" AndAlso b.Name <> "BtnHelp").Cast(Of Object)().ToList()
        ' The count is exact, so adding or removing a button on the hub means changing this
        ' number.
        Assert.Equal(21, targets.Count)
        ' Both Home and the hub stay open between clicks. ClickEach keeps only one owner, so this
        ' loop is written out here.
        Dim keep = {home, hub}
        Dim failures As New List(Of String)
        For Each b As Button In targets
            MessagesShown.Clear()
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            b.PerformClick()
            Pump()
            ' The failure rule is the same as in ClickEach: no new non-message form, or a
            ' "Navigation Error".
            If Not Application.OpenForms.Cast(Of Form)().Any(Function(f) Not before.Contains(f) AndAlso f.GetType().Name <> "MessageBoxForm") OrElse MessageShown("Navigation Error") Then failures.Add(b.Name)
            ' Every button must record the hub in g_requestingForm, so the screen it opens can
            ' navigate back to the hub.
            Assert.Equal("Frm1SearchesQueriesReports", g_requestingForm)
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not keep.Contains(x)).ToList()
                f.Dispose()
            Next
        Next
        Assert.Empty(failures)

        ' a screen the hub opened returns to it
        hub.BtnMedReminders.PerformClick()
        ' g_message is set before backwardNav to check that the hub shows the message left by the
        ' screen that returns to it.
        g_message = "Med records updated"
        navigation.backwardNav()
        Assert.Equal("Med records updated", OpenForm(Of Frm1SearchesQueriesReports)().lblMessage.Text)
        Assert.False(MessageShown("Navigation Error"))
    End Sub

    <Fact>
    Public Sub UsersListsInactiveUsersOnToggle()
        ' An inactive user is added beside the active administrator so the toggle has something to
        ' switch to.
        Query("INSERT INTO users_Table (rescueID, userName, role, active, dateActive, dateInactive, userID, userPassword) VALUES (1, 'Old Hand', 'Regular', 0, '2020-01-01', '2023-01-01', 'old', 'pw')")
        Dim home = LogInHome()
        home.BtnUsers.PerformClick()
        Dim users = OpenForm(Of Frm1Users)()
        ' The list opens on active users, with the administrator in the first row.
        Assert.Equal("admin", users.dgvUsers.Rows(0).Cells("userID").Value)
        ' The toggle swaps the list to inactive users only, leaving the one inactive row.
        users.BtnUsersToggle.PerformClick()
        Assert.Equal(1, users.dgvUsers.Rows.Count)
        Assert.Equal("old", users.dgvUsers.Rows(0).Cells("userID").Value)
    End Sub

End Class
