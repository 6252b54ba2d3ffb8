
''' <summary>
''' The reference lists: each opened from Home, each entry added, renamed and deleted through the
''' list and its detail screen, checked in the table and in the message the list shows.
''' </summary>
Public Class SetupListsTests

    Public Sub New()
        ' As in the other test class, xUnit creates a new instance per test, so every test starts
        ' from FreshDatabase.
        FreshDatabase()
    End Sub

    ''' <summary>Clicks a Button or a PictureBox used as a button, as the user does.</summary>
    Friend Shared Sub ClickOn(form As Form, controlName As String)
        ' Controls.Find with True searches nested containers too. First throws if no control has
        ' that name, which fails the test at the click. Pump then lets the forms the click opened
        ' or closed settle before the caller looks for them.
        Press(form.Controls.Find(controlName, True).First())
        Pump()
    End Sub

    Friend Shared Function Find(Of T As Control)(form As Form, controlName As String) As T
        ' The control is found by name anywhere inside the form. CType throws if it is not of type
        ' T, which surfaces a wrong control name at once.
        Return CType(form.Controls.Find(controlName, True).First(), T)
    End Function

    Friend Shared Function Screen(name As String) As Form
        Pump()
        ' Pump runs first so forms opened by the last action are already listed. LastOrDefault
        ' returns the most recent form with that name, or Nothing when none is open.
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Name = name)
    End Function

    ''' <summary>Selects, through its row header, the grid row holding the text.</summary>
    Friend Shared Sub SelectRow(grid As DataGridView, text As String)
        ' Selection is cleared first, so exactly one row ends up selected for the Edit or Delete
        ' that follows. Cells are compared by FormattedValue, so the match is against the text the
        ' grid displays, and the first matching row wins.
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            If row.Cells.Cast(Of DataGridViewCell)().Any(Function(c) CStr(c.FormattedValue) = text) Then
                row.Selected = True
                Exit Sub
            End If
        Next
        Throw New Exception(text & " not in the grid")
    End Sub

    ''' <summary>
    ''' Add, rename (list Edit), delete (detail Delete) and delete (list Delete) one entry of a list
    ''' opened from Home, checking the table and the list's message after each.
    ''' </summary>
    Private Sub ListJobs(openFromHome As Action(Of Frm1Home), listName As String, detailName As String,
                         gridName As String, boxName As String, table As String, column As String,
                         Optional animalType As String = Nothing, Optional fill As Action(Of Form) = Nothing)
        Dim home = LogInHome()
        openFromHome(home)
        Dim list = Screen(listName)
        ' Lists that are filtered by animal type show only the chosen type's entries. Callers pass
        ' Cats, so the added entry appears in the grid for the later steps.
        If animalType IsNot Nothing Then Find(Of ListBox)(list, "lstboxAnimals").SelectedItem = animalType
        ' Table and column names are joined into the SQL text because parameters can only carry
        ' values. Only the entry's text is passed as @p0.
        Dim countSql = "SELECT COUNT(*) FROM " & table & " WHERE " & column & " = @p0"

        ' add
        ClickOn(list, "BtnAddNew")
        Dim detail = Screen(detailName)
        Find(Of TextBox)(detail, boxName).Text = "First"
        If fill IsNot Nothing Then fill(detail)
        ClickOn(detail, "BtnSave")
        list = Screen(listName)
        Assert.Equal("First saved", Find(Of Label)(list, "lblMessage").Text)
        Assert.Equal(1L, Scalar(countSql, "First"))
        ' The detail screen must be disposed after a successful save, not just hidden.
        Assert.True(detail.IsDisposed)

        ' rename
        SelectRow(Find(Of DataGridView)(list, gridName), "First")
        ClickOn(list, "BtnEdit")
        detail = Screen(detailName)
        Assert.Equal("First", Find(Of TextBox)(detail, boxName).Text)
        Find(Of TextBox)(detail, boxName).Text = "Second"
        ClickOn(detail, "BtnSave")
        list = Screen(listName)
        Assert.Equal("Second modified", Find(Of Label)(list, "lblMessage").Text)
        ' After the rename, First no longer exists and Second does, so the edit updates the
        ' existing row instead of inserting a new one.
        Assert.Equal(0L, Scalar(countSql, "First"))
        Assert.Equal(1L, Scalar(countSql, "Second"))

        ' delete from the detail, where it has a Delete button
        SelectRow(Find(Of DataGridView)(list, gridName), "Second")
        ClickOn(list, "BtnEdit")
        detail = Screen(detailName)
        ' Detail screens that have a Delete button are tested through it. Second is then added
        ' again, so the list-delete step below still has an entry to remove. Screens without that
        ' button are closed instead.
        If detail.Controls.Find("BtnDelete", True).Any() Then
            ClickOn(detail, "BtnDelete")
            list = Screen(listName)
            ' The check ignores case because screens word this message with either Deleted or
            ' deleted, as the medicine and vaccine tests show.
            Assert.Equal("Second Deleted", Find(Of Label)(list, "lblMessage").Text, ignoreCase:=True)
            Assert.Equal(0L, Scalar(countSql, "Second"))
            ClickOn(list, "BtnAddNew")
            detail = Screen(detailName)
            Find(Of TextBox)(detail, boxName).Text = "Second"
            If fill IsNot Nothing Then fill(detail)
            ClickOn(detail, "BtnSave")
            list = Screen(listName)
        Else
            ClickOn(detail, "BtnClose")
        End If

        ' delete from the list
        SelectRow(Find(Of DataGridView)(list, gridName), "Second")
        ClickOn(list, "BtnDelete")
        list = Screen(listName)
        Assert.Equal("Second Deleted", Find(Of Label)(list, "lblMessage").Text, ignoreCase:=True)
        Assert.Equal(0L, Scalar(countSql, "Second"))
        ' Every message shown during the run is joined into the failure text, so a failure names
        ' what appeared.
        Assert.False(MessageShown("Error"), String.Join(" / ", MessagesShown))
    End Sub

    <Fact>
    Public Sub AnimalTypesAddRenameDelete()
        ListJobs(Sub(h) h.BtnAnimalTypes.PerformClick(), "Frm1AnimalTypes", "Frm1AnimalType", "dgvAnimalTypes",
                 "TxtboxAnimalType", "animalTypes_Table", "animalType")
        ' After the add and both deletes, the global count must be back at the two animal types
        ' the table starts with. The empty-save test expects the same two rows.
        Assert.Equal(2, g_noOfAnimalTypes)
    End Sub

    <Fact>
    Public Sub AnimalSpeciesAddRenameDelete()
        ' Species, behaviors, vaccination types and procedures are kept per animal type, so these
        ' calls pass Cats to select that type's list.
        ListJobs(Sub(h) h.BtnAnimalSpecies.PerformClick(), "Frm1AnimalSpecies", "Frm1AnimalSpecie", "dgvSpecies",
                 "TxtboxAnimalSpecies", "animalSpecies_Table", "specie", "Cats")
    End Sub

    <Fact>
    Public Sub AcquisitionWaysAddRenameDelete()
        ListJobs(Sub(h) h.BtnAcquisitionWays.PerformClick(), "Frm1AcquisitionWays", "Frm1AcquisitionWay", "dgvAcquisitionWays",
                 "TxtboxAcquisitionWay", "acquisitionWays_Table", "acquisitionWay")
    End Sub

    <Fact>
    Public Sub BehaviorsAddRenameDelete()
        ListJobs(Sub(h) h.BtnAnimalBehaviors.PerformClick(), "Frm1Behaviors", "Frm1Behavior", "dgvBehaviors",
                 "TxtboxAnimalBehavior", "behaviors_Table", "behavior", "Cats")
    End Sub

    <Fact>
    Public Sub VaccinationTypesAddRenameDelete()
        ListJobs(Sub(h) h.BtnVaccinationTypes.PerformClick(), "Frm1VaccinationTypes", "Frm1VaccinationType", "dgvVaccinationTypes",
                 "TxtboxVaccinationType", "vaccinationTypes_Table", "vaccinationType", "Cats")
    End Sub

    <Fact>
    Public Sub HealthProceduresAddRenameDelete()
        ListJobs(Sub(h) h.BtnHealthProcedures.PerformClick(), "Frm1HealthProcedures", "Frm1HealthProcedure", "dgvProcedures",
                 "TxtboxAnimalHealthProcedure", "healthProcedures_Table", "proced", "Cats")
    End Sub

    <Fact>
    Public Sub MembershipTypesAddRenameDelete()
        ListJobs(Sub(h) h.BtnMembershipTypes.PerformClick(), "Frm1MembershipTypes", "Frm1MembershipType", "dgvMembershipTypes",
                 "TxtboxMembershipType", "membershipTypes_Table", "membershipType")
    End Sub

    <Fact>
    Public Sub VolunteerActivitiesAddRenameDelete()
        ListJobs(Sub(h) h.BtnVolunteerActivities.PerformClick(), "Frm1VolunteerActivities", "Frm1VolunteerActivity", "dgvActivities",
                 "TxtboxVolunteerInterest", "volunteerInterestPossibility_Table", "interest")
    End Sub

    <Fact>
    Public Sub MedicinesAddRenameDelete()
        Dim home = LogInHome()
        home.BtnMedicines.PerformClick()
        ClickOn(Screen("Frm1Medicines"), "BtnAddNew")
        Dim detail = OpenForm(Of Frm1Medicine)()
        detail.TxtboxName.Text = "Amoxicillin"
        detail.TxtboxUsedFor.Text = "Infections"
        detail.BtnSave.PerformClick()
        Dim list = OpenForm(Of Frm1Medicines)()
        Assert.Equal("Medicine saved", list.lblMessage.Text)
        ' The second field, usedFor, is stored alongside the name. Reopening the entry for editing
        ' must load it back.
        Assert.Equal("Infections", Scalar("SELECT usedFor FROM medicines_Table WHERE medicineName = 'Amoxicillin'"))

        SelectRow(list.dgvMedicines, "Amoxicillin")
        ClickOn(list, "BtnEdit")
        detail = OpenForm(Of Frm1Medicine)()
        Assert.Equal("Infections", detail.TxtboxUsedFor.Text)
        detail.TxtboxName.Text = "Clavamox"
        detail.BtnSave.PerformClick()
        list = OpenForm(Of Frm1Medicines)()
        Assert.Equal("Medicine Modified", list.lblMessage.Text)
        ' Renaming keeps a single row, now named Clavamox, and the list message here is
        ' capitalized differently from the save message.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM medicines_Table WHERE medicineName = 'Clavamox'"))

        SelectRow(list.dgvMedicines, "Clavamox")
        ClickOn(list, "BtnDelete")
        list = OpenForm(Of Frm1Medicines)()
        Assert.Equal("Clavamox deleted", list.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM medicines_Table"))
    End Sub

    <Fact>
    Public Sub VaccinesAddEditDelete()
        Dim home = LogInHome()
        home.BtnVaccines.PerformClick()
        ClickOn(Screen("Frm1Vaccines"), "BtnAddNew")
        Dim detail = OpenForm(Of Frm1Vaccine)()
        detail.TxtboxKind.Text = "Rabies"
        detail.lstboxAnimals.SelectedItem = "Dogs"
        detail.TxtboxManufacturer.Text = "Acme"
        detail.BtnSave.PerformClick()
        Dim list = OpenForm(Of Frm1Vaccines)()
        Assert.Equal("Vaccine Saved", list.lblMessage.Text)
        ' The checks on the vaccines table count only rows with active = 1. A delete that just
        ' clears that flag therefore satisfies the zero counts later in this test.
        Assert.Equal("Dogs", Scalar("SELECT animal FROM vaccines_Table WHERE kind = 'Rabies' AND active = 1"))

        ' An expiry date already past is kept by an edit that does not touch it.
        Query("UPDATE vaccines_Table SET expirationDate = '2020-06-01'")
        SelectRow(list.dgvVaccines, "Rabies")
        ClickOn(list, "BtnEdit")
        detail = OpenForm(Of Frm1Vaccine)()
        Assert.Equal("Acme", detail.TxtboxManufacturer.Text)
        detail.TxtboxKind.Text = "Distemper"
        detail.BtnSave.PerformClick()
        list = OpenForm(Of Frm1Vaccines)()
        Assert.Equal("Vaccine Modified", list.lblMessage.Text)
        Assert.Equal("Distemper", Scalar("SELECT kind FROM vaccines_Table"))
        Assert.Equal("2020-06-01", Scalar("SELECT expirationDate FROM vaccines_Table"))

        SelectRow(list.dgvVaccines, "Distemper")
        ClickOn(list, "BtnEdit")
        detail = OpenForm(Of Frm1Vaccine)()
        detail.BtnDelete.PerformClick()
        list = OpenForm(Of Frm1Vaccines)()
        Assert.Equal("Distemper Deleted", list.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM vaccines_Table WHERE active = 1"))

        ' The second vaccine is inserted directly, so the list is closed and reopened from Home to
        ' load it before it is deleted from the list itself.
        Query("INSERT INTO vaccines_Table (rescueID, active, kind, animal, expirationDate) VALUES (1, 1, 'Bordetella', 'Dogs', '2030-01-01')")
        list.BtnClose.PerformClick()
        home.BtnVaccines.PerformClick()
        list = OpenForm(Of Frm1Vaccines)()
        SelectRow(list.dgvVaccines, "Bordetella")
        ClickOn(list, "BtnDelete")
        list = OpenForm(Of Frm1Vaccines)()
        Assert.Equal("Bordetella Deleted", list.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM vaccines_Table WHERE active = 1"))
    End Sub

    <Fact>
    Public Sub MembershipTypesStopAtFive()
        ' Five membership types are stored before login. Add is then refused with a message on the
        ' list, and no detail screen opens.
        For i = 1 To 5
            Query("INSERT INTO membershipTypes_Table (rescueID, membershipType) VALUES (1, @p0)", "Type " & i)
        Next
        Dim home = LogInHome()
        home.BtnMembershipTypes.PerformClick()
        Dim list = OpenForm(Of Frm1MembershipTypes)()
        ClickOn(list, "BtnAddNew")
        Assert.Equal("Membership Type limit is five", list.lblMessage.Text)
        Assert.Null(OpenForm(Of Frm1MembershipType)())
    End Sub

    ''' <summary>Saving an empty entry on each detail screen shows its message and stores nothing.</summary>
    <Fact>
    Public Sub SavesRefuseEmptyEntries()
        Dim home = LogInHome()
        ' Each case holds the Home button name, the detail screen's form name and the message
        ' expected when an empty entry is saved.
        Dim cases = {
            ({"BtnAnimalTypes", "Frm1AnimalType", "Animal Type is Required"}),
            ({"BtnAnimalSpecies", "Frm1AnimalSpecie", "Animal species is required"}),
            ({"BtnAcquisitionWays", "Frm1AcquisitionWay", "Acquisition Way is required"}),
            ({"BtnAnimalBehaviors", "Frm1Behavior", "Animal behavior is required"}),
            ({"BtnVaccinationTypes", "Frm1VaccinationType", "Vaccination type is required"}),
            ({"BtnHealthProcedures", "Frm1HealthProcedure", "Animal health procedure is required"}),
            ({"BtnMedicines", "Frm1Medicine", "Medicine name is required"}),
            ({"BtnVaccines", "Frm1Vaccine", "You must enter a vaccine"}),
            ({"BtnMembershipTypes", "Frm1MembershipType", "Membership Type is required"}),
            ({"BtnVolunteerActivities", "Frm1VolunteerActivity", "Volunteer interest is required"})}
        For Each c In cases
            ClickOn(home, c(0))
            ' The form opened last is the list the Home button just opened, because every other
            ' form except Home is disposed at the end of each case.
            ClickOn(Application.OpenForms.Cast(Of Form)().Last(), "BtnAddNew")
            Dim detail = Screen(c(1))
            ' in add mode there is no stored entry to delete
            Assert.True(detail.Controls.Find("BtnDelete", True).All(Function(b) Not b.Enabled), c(1))
            ClickOn(detail, "BtnSave")
            ' Depending on the screen, the refusal appears either in the detail's label or in a
            ' message box, and either one is accepted.
            Assert.True(Find(Of Label)(detail, "lblMessage").Text = c(2) OrElse MessageShown(c(2)), c(2))
            Assert.False(detail.IsDisposed, c(1))
            ' Every form except Home is disposed before the next case. The list is copied first,
            ' because disposing forms changes Application.OpenForms.
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot home).ToList()
                f.Dispose()
            Next
        Next
        ' the second check of the two-field screens
        ClickOn(home, "BtnMedicines")
        ClickOn(Screen("Frm1Medicines"), "BtnAddNew")
        Dim medicine = OpenForm(Of Frm1Medicine)()
        ' With the name filled in but usedFor left empty, the medicine screen refuses for the
        ' second field.
        medicine.TxtboxName.Text = "Amoxicillin"
        medicine.BtnSave.PerformClick()
        Assert.Equal("You must say what medicine is used for", medicine.lblMessage.Text)
        ClickOn(home, "BtnVaccines")
        ClickOn(Screen("Frm1Vaccines"), "BtnAddNew")
        Dim vaccine = OpenForm(Of Frm1Vaccine)()
        vaccine.TxtboxKind.Text = "Rabies"
        vaccine.BtnSave.PerformClick()
        Assert.Equal("You must select an animal", vaccine.lblMessage.Text)
        For Each t In {"animalTypes_Table", "animalSpecies_Table", "acquisitionWays_Table", "behaviors_Table", "vaccinationTypes_Table",
                       "healthProcedures_Table", "medicines_Table", "vaccines_Table", "membershipTypes_Table", "volunteerInterestPossibility_Table"}
            ' animalTypes_Table starts a test with two rows, and every other table starts empty.
            ' These counts therefore show that no refused save stored anything.
            Assert.Equal(If(t = "animalTypes_Table", 2L, 0L), Scalar("SELECT COUNT(*) FROM " & t))
        Next
    End Sub

End Class
