
''' <summary>
''' Milestones: the adoption, foster, surrender and return screens opened from Frm1People's action
''' list, an animal's history, the milestone detail and intake screens, the query, the search and
''' the current-fosters list, on a fresh database.
''' </summary>
Public Class MilestonesTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact, so FreshDatabase runs before every
    ''' test and no test sees rows left by another.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>An animal as Frm1Animal adds one: the animal row, a Birth and an Intake milestone.</summary>
    Private Function AddAnimal(name As String) As Long
        ' The animal row claims Intake on 1/10/2024, the same as the Intake milestone added below,
        ' so the row and its history agree. Later tests lean on that date: an adoption dated
        ' 1/5/2024 is refused, an edit to 1/9/2024 is out of range, and the Intake is moved to
        ' 1/12/2024.
        Dim a As New cAnimals With {.animalID = animalsDB.GetAnimalIDToAssign(), .animal = "Dog", .animalName = name,
            .breed = "Beagle", .color = "Black", .gender = "Male", .description = "Friendly",
            .lastMilestone = "Intake", .lastMilestoneDate = #1/10/2024#, .dateOfBirth = #1/1/2020#}
        Assert.True(animalsDB.AddNewAnimal(a))
        ' The returned ID is the one the database reports after the insert, not a.animalID, so
        ' callers get the key the row actually received.
        Dim id As Long = animalsDB.GetIDJustAssigned()
        ' Birth is inserted before Intake, so Intake gets the higher ID and is what LastMilestone
        ' returns until another milestone is added. The "Stray" howAcquired is what the intake
        ' edit screen is later expected to show.
        For Each m In {New cAnimalMilestones With {.milestoneType = "Birth", .milestoneDate = #1/1/2020#},
                       New cAnimalMilestones With {.milestoneType = "Intake", .milestoneDate = #1/10/2024#, .howAcquired = "Stray"}}
            ' Both starting milestones are recorded against person 1. The intake edit test asserts
            ' that this personID survives a save.
            m.personID = 1
            m.animalID = CInt(id)
            m.animal = "Dog"
            m.animalName = name
            Assert.True(animalMilestoneDB.InsertAnimalMilestone(m))
        Next
        Return id
    End Function

    ''' <summary>
    ''' The new person's ID is read back as the largest ID in people_Table, which is the row just
    ''' inserted as long as nothing else inserts in between. Pass rescue:=True for a person who must
    ''' appear as a rescue, as the transfer test does.
    ''' </summary>
    Private Function AddPerson(lastName As String, Optional rescue As Boolean = False) As Long
        Assert.True(peopleDB.InsertPerson(New cPeople With {.firstName = "Ann", .lastName = lastName, .entityType = "Person", .rescue = rescue}))
        Return CLng(Scalar("SELECT max(ID) FROM people_Table"))
    End Function

    ''' <summary>Selects the person's row in Frm1People and picks an item of its action list.</summary>
    Private Sub PeopleAction(personID As Long, action As String)
        forwardNav("Frm1People")
        Dim people = OpenForm(Of Frm1People)()
        ' Every row is assigned, so only the row whose first cell equals personID ends up selected
        ' and any earlier selection is cleared. If no row matches, none is selected.
        For Each row As DataGridViewRow In people.DgvPeople.Rows
            row.Selected = (CLng(row.Cells(0).Value) = personID)
        Next
        ' Choosing an action-list item is what opens the next screen. Pump lets that happen before
        ' the caller looks for the form.
        people.CmbboxNav.SelectedItem = action
        Pump()
    End Sub

    ''' <summary>The animal's milestones, opened from the animal search's History.</summary>
    Private Function AnimalMilestones(animalID As Long) As Frm1Milestones
        forwardNav("Frm1AnimalSearch")
        Dim search = OpenForm(Of Frm1AnimalSearch)()
        ' The History button works on the selected row, so the animal must be selected before the
        ' click.
        SelectRow(search.DgvAnimals, "ID", animalID)
        search.BtnHistory.PerformClick()
        Return OpenForm(Of Frm1Milestones)()
    End Function

    ''' <summary>The + button of Frm1NewMilestone: a new person saved in Frm1Person, back on the milestone.</summary>
    Private Function AddPersonOnTheWay(newMilestone As Frm1NewMilestone, lastName As String) As Frm1NewMilestone
        ' After Frm1Person saves, control comes back to a Frm1NewMilestone. The tests check that
        ' its radio choice is kept and that it reports "<lastName> added".
        ClickOn(newMilestone.BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxLastName.Text = lastName
        person.BtnSave.PerformClick()
        Pump()
        Return OpenForm(Of Frm1NewMilestone)()
    End Function

    Private Function AnimalRow(id As Long) As DataRow
        ' Rows(0) throws if the ID has no row. The four columns are the ones each milestone save
        ' is expected to update.
        Return Query("SELECT available, lastMilestone, location, personID FROM animals_Table WHERE ID = @p0", id).Rows(0)
    End Function

    Private Function LastMilestone(id As Long) As DataRow
        ' "Last" means highest ID, i.e. the most recently inserted row, not the latest date. After
        ' AddAnimal and Adopt it is the Adoption. After the raw Note insert in the first test it
        ' is that Note.
        Return Query("SELECT * FROM animalMilestones_Table WHERE animalID = @p0 ORDER BY ID DESC", id).Rows(0)
    End Function

    ''' <summary>
    ''' An empty amount is the default. SavesCheckTheSequenceOfMilestones shows that an adoption
    ''' with an empty amount saves.
    ''' </summary>
    Private Sub Adopt(personID As Long, animalID As Long, Optional amount As String = "")
        PeopleAction(personID, "Adopt an Animal*")
        Dim adoption = OpenForm(Of Frm1Adoption)()
        SelectRow(adoption.DgvAnimals, "ID", animalID)
        adoption.TxtboxAmount.Text = amount
        adoption.BtnSave.PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub AdoptionFromPeopleRecordsTheMilestoneAndTheAnimalLeaves()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        Adopt(smith, rex, "150")
        Dim m = LastMilestone(rex)
        ' The adoption's milestone is credited to the adopter, and the "150" typed in the form is
        ' stored as the amount 150.
        Assert.Equal("Adoption", m("milestoneType"))
        Assert.Equal(smith, CLng(m("personID")))
        Assert.Equal(150D, CDec(m("amount")))
        Dim a = AnimalRow(rex)
        Assert.False(CBool(a("available")))
        Assert.Equal("Adoption", a("lastMilestone"))
        ' location holds the adopter as "lastName, firstName". Availability goes false because the
        ' animal has left.
        Assert.Equal("Smith, Ann", a("location"))
        Assert.Equal("Adoption of Rex recorded", OpenForm(Of Frm1People)().lblMessage.Text)
        ' A successful save closes the adoption screen and returns to Frm1People with the
        ' confirmation message.
        Assert.Null(OpenForm(Of Frm1Adoption)())

        ' A Note kept from before the diary, edited after the adoption, leaves the animal with Smith.
        Query("INSERT INTO animalMilestones_Table (rescueID, milestoneDate, personID, animalID, milestoneType, animal, animalName, notes) VALUES (1, @p0, 1, @p1, 'Note', 'Dog', 'Rex', 'Vet visit')", Today.ToString("yyyy-MM-dd"), rex)
        ' The Note is dated today, after the adoption, so editing it from the animal's history
        ' must not change the animal's location.
        Dim milestones = AnimalMilestones(rex)
        SelectRow(milestones.dgvMilestones, "milestoneType", "Note")
        ClickOn(milestones.BtnEdit)
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        detail.TxtboxNotes.Text = "Vet visit on Monday"
        detail.BtnSave.PerformClick()
        Assert.Equal("Vet visit on Monday", LastMilestone(rex)("notes"))
        Assert.Equal("Smith, Ann", AnimalRow(rex)("location"))
    End Sub

    <Fact>
    Public Sub FosterAndFosterReturnFromPeople()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        ' Foster leaves the animal with the person just as adoption does: lastMilestone Foster and
        ' location "Smith, Ann".
        PeopleAction(smith, "Foster an Animal*")
        Dim foster = OpenForm(Of Frm1Foster)()
        SelectRow(foster.DgvAnimals, "ID", rex)
        foster.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Foster", LastMilestone(rex)("milestoneType"))
        Assert.Equal("Foster", AnimalRow(rex)("lastMilestone"))
        Assert.Equal("Smith, Ann", AnimalRow(rex)("location"))
        Assert.Equal("Foster of Rex recorded", OpenForm(Of Frm1People)().lblMessage.Text)

        PeopleAction(smith, "Foster Return*")
        Dim ret = OpenForm(Of Frm1Return)()
        Assert.Equal("Foster Return", ret.lblTitle.Text)
        ' The return screen lists only the animals currently with this person. Here that is Rex
        ' alone, so saving returns Rex without a row being picked.
        Assert.Equal(1, ret.DgvAnimals.Rows.Count)
        ret.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Foster Return", LastMilestone(rex)("milestoneType"))
        ' The return is credited to the person who had the animal, while the animal goes back to
        ' "At Rescue" and becomes available again.
        Assert.Equal(smith, CLng(LastMilestone(rex)("personID")))
        Assert.True(CBool(AnimalRow(rex)("available")))
        Assert.Equal("At Rescue", AnimalRow(rex)("location"))
        Assert.Equal("Return of Rex recorded", OpenForm(Of Frm1People)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub AdoptionReturnNeedsNotesAndBringsTheAnimalBack()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        Adopt(smith, rex)
        PeopleAction(smith, "Adoption Return*")
        Dim ret = OpenForm(Of Frm1Return)()
        ' An Adoption Return without notes is refused, and the message is checked before any
        ' milestone is written.
        ret.BtnSave.PerformClick()
        Assert.Equal("You must enter notes", ret.lblMessage.Text)
        ret.TxtboxNotes.Text = "Allergic"
        ' A negative amount is accepted and is kept as -50 through both detail screens below.
        ret.TxtboxAmount.Text = "-50"
        ret.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Adoption Return", LastMilestone(rex)("milestoneType"))
        Assert.True(CBool(AnimalRow(rex)("available")))
        Assert.Equal("Adoption Return", AnimalRow(rex)("lastMilestone"))

        ' The refund shows and is kept in both milestone details.
        PeopleAction(smith, "History*")
        ' The person's History lists the return by type. Its detail must show the stored -50 and
        ' notes, and saving only changed notes must leave the amount intact.
        Dim history = OpenForm(Of Frm1History)()
        SelectRow(history.dgvTransactions, "Type", "Adoption Return")
        ClickOn(history.BtnEdit)
        Dim peopleDetail = OpenForm(Of Frm1PeopleMilestoneDetail)()
        Assert.Equal("-50", peopleDetail.TxtboxAmount.Text)
        Assert.Equal("Allergic", peopleDetail.TxtboxNotes.Text)
        peopleDetail.TxtboxNotes.Text = "Allergic to cats"
        peopleDetail.BtnSave.PerformClick()
        Assert.Equal(-50.0, CDbl(LastMilestone(rex)("amount")))
        Dim milestones = AnimalMilestones(rex)
        SelectRow(milestones.dgvMilestones, "milestoneType", "Adoption Return")
        ClickOn(milestones.BtnEdit)
        ' The same milestone opened from the animal's side must also show -50 and keep it after a
        ' save. No "Error" message box may appear along the way.
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        Assert.Equal("-50", detail.TxtboxAmount.Text)
        detail.TxtboxNotes.Text = "Allergic"
        detail.BtnSave.PerformClick()
        Assert.Equal(-50.0, CDbl(LastMilestone(rex)("amount")))
        Assert.False(MessageShown("Error"))
    End Sub

    <Fact>
    Public Sub SurrenderAddsTheAnimalWithItsIntakeByThePerson()
        LogInHome()
        Dim smith = AddPerson("Smith")
        PeopleAction(smith, "Surrender an Animal*")
        Dim surrender = OpenForm(Of Frm1Surrender)()
        surrender.CmbboxAnimal.SelectedItem = "Cat"
        surrender.TxtboxAnimalName.Text = "Tom"
        surrender.dtpBirthDate.Value = #6/1/2022#
        surrender.TxtboxAmount.Text = "20"
        surrender.BtnSave.PerformClick()
        Pump()
        ' The surrender screen creates the animal itself, so its ID is looked up by the name typed
        ' in.
        Dim tom = CLng(Scalar("SELECT ID FROM animals_Table WHERE animalName = 'Tom'"))
        Dim intake = LastMilestone(tom)
        Assert.Equal("Intake", intake("milestoneType"))
        ' A surrender becomes the new animal's Intake milestone with howAcquired "Surrender",
        ' credited to the surrendering person, with the fee from the form.
        Assert.Equal("Surrender", intake("howAcquired"))
        Assert.Equal(smith, CLng(intake("personID")))
        Assert.Equal(20D, CDec(intake("amount")))
        ' Dates are stored as "yyyy-MM-dd" text, so the Birth row holds the picker's 6/1/2022 as
        ' "2022-06-01".
        Assert.Equal("2022-06-01", Scalar("SELECT milestoneDate FROM animalMilestones_Table WHERE animalID = @p0 AND milestoneType = 'Birth'", tom))
        Assert.True(CBool(AnimalRow(tom)("available")))
        Assert.Equal("At Rescue", AnimalRow(tom)("location"))
        Assert.Equal("Surrender of Tom recorded", OpenForm(Of Frm1People)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub SavesCheckTheSequenceOfMilestones()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        PeopleAction(smith, "Adopt an Animal*")
        Dim adoption = OpenForm(Of Frm1Adoption)()
        ' The checks run in order: no selected animal, then a date before the last milestone
        ' (1/5/2024 precedes the Intake of 1/10/2024), then an amount that is not a number. Each
        ' refusal must leave only the two starting milestones.
        adoption.BtnSave.PerformClick()
        Assert.Equal("Please select an animal", adoption.lblMessage.Text)
        SelectRow(adoption.DgvAnimals, "ID", rex)
        adoption.dtpDate.Value = #1/5/2024#
        adoption.BtnSave.PerformClick()
        Assert.Equal("Date must be greater than the previous last milestone date", adoption.lblMessage.Text)
        adoption.dtpDate.Value = Today
        adoption.TxtboxAmount.Text = "lots"
        adoption.BtnSave.PerformClick()
        Assert.Equal("Invalid Amount", adoption.lblMessage.Text)
        Assert.Equal(2L, CLng(Scalar("SELECT count(*) FROM animalMilestones_Table WHERE animalID = @p0", rex)))

        ' An edited date must stay between its neighbours; Birth and Intake cannot be deleted.
        adoption.TxtboxAmount.Text = ""
        ' With the amount cleared the adoption saves, giving Birth, Intake and Adoption.
        adoption.BtnSave.PerformClick()
        Pump()
        ' The globals are set by hand to open the Adoption in edit mode, as if requested from
        ' Frm1People, instead of navigating to it.
        g_recordID = CLng(LastMilestone(rex)("ID"))
        g_milestoneType = "Adoption"
        g_mode = "edit"
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(rex))
        g_requestingForm = "Frm1People"
        forwardNav("Frm1MilestoneDetail")
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        ' 1/9/2024 falls before the Intake of 1/10/2024, the Adoption's previous neighbour, so the
        ' save is refused.
        detail.dtpDate.Value = #1/9/2024#
        detail.BtnSave.PerformClick()
        Assert.Equal("Error - Date is outside of acceptable range", detail.lblMessage.Text)
        ' The detail form is closed so that forwardNav opens a fresh one for the Intake record.
        detail.Close()
        g_recordID = CLng(Scalar("SELECT ID FROM animalMilestones_Table WHERE animalID = @p0 AND milestoneType = 'Intake'", rex))
        g_milestoneType = "Intake"
        forwardNav("Frm1MilestoneDetail")
        detail = OpenForm(Of Frm1MilestoneDetail)()
        ' Birth and Intake may never be deleted, even though this Intake is not the animal's last
        ' milestone.
        detail.BtnDelete.PerformClick()
        Assert.Equal("You cannot delete a birth or intake milestone", detail.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub AnimalSearchHistoryListsMilestonesAndDeletesTheLastOne()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        Adopt(smith, rex)
        forwardNav("Frm1AnimalSearch")
        Dim search = OpenForm(Of Frm1AnimalSearch)()
        SelectRow(search.DgvAnimals, "ID", rex)
        search.BtnHistory.PerformClick()
        Dim history = OpenForm(Of Frm1Milestones)()
        ' Three rows: Birth, Intake and the Adoption.
        Assert.Equal(3, history.dgvMilestones.Rows.Count)
        history.dgvMilestones.ClearSelection()
        ' Only the last milestone may be deleted. Row 1 is refused and row 2, the Adoption, is
        ' accepted.
        history.dgvMilestones.Rows(1).Selected = True
        ClickOn(history.BtnDelete)
        Assert.Equal("You can only delete the last milestone", history.lblMessage.Text)
        history.dgvMilestones.ClearSelection()
        history.dgvMilestones.Rows(2).Selected = True
        ClickOn(history.BtnDelete)
        Pump()
        Assert.Equal(2L, CLng(Scalar("SELECT count(*) FROM animalMilestones_Table WHERE animalID = @p0", rex)))
        ' Deleting the Adoption makes Intake the animal's last milestone again and marks it
        ' available.
        Assert.Equal("Intake", AnimalRow(rex)("lastMilestone"))
        Assert.True(CBool(AnimalRow(rex)("available")))
        ' The history is fetched again after the delete, and it must show two rows and the
        ' confirmation.
        history = OpenForm(Of Frm1Milestones)()
        Assert.Equal("Milestone Deleted", history.lblMessage.Text)
        Assert.Equal(2, history.dgvMilestones.Rows.Count)
    End Sub

    <Fact>
    Public Sub TransferRecordedFromTheHistoryCanBeEdited()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim other = AddPerson("Other Rescue", rescue:=True)
        ClickOn(AnimalMilestones(rex).BtnAddNew)
        Dim newMilestone = OpenForm(Of Frm1NewMilestone)()
        ' A Transfer requires choosing a person in DgvPeople. Here it is the rescue added above,
        ' and the milestone must carry that person's ID.
        newMilestone.rbTransfer.Checked = True
        SelectRow(newMilestone.DgvPeople, "ID", other)
        newMilestone.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Transfer", LastMilestone(rex)("milestoneType"))

        Dim history = OpenForm(Of Frm1Milestones)()
        history.dgvMilestones.ClearSelection()
        ' Row 2 is the Transfer, after Birth and Intake.
        history.dgvMilestones.Rows(2).Selected = True
        ClickOn(history.BtnEdit)
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        ' Opening the detail must not raise any message box, which the joined list being empty
        ' confirms.
        Assert.Equal("", String.Join(";", MessagesShown))
        detail.TxtboxNotes.Text = "To a partner"
        detail.BtnSave.PerformClick()
        Pump()
        Assert.Equal("To a partner", LastMilestone(rex)("notes"))
        Assert.Equal(other, CLng(LastMilestone(rex)("personID")))
        ' The confirmation ends with a space and must match exactly, as with the other "Record
        ' Modified " messages.
        Assert.Equal("Transfer Record Modified ", OpenForm(Of Frm1Milestones)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub AdoptionFromTheAnimalsListWithAPersonAddedOnTheWay()
        ' LogInHome returns the home form. Frm1Animal is given only the animal type, gender and
        ' name here.
        LogInHome().BtnAnimals.PerformClick()
        Dim animals = OpenForm(Of Frm1Animals)()
        animals.BtnAddNew.PerformClick()
        Dim add = OpenForm(Of Frm1Animal)()
        add.CmbboxAnimal.SelectedItem = "Dog"
        add.CmbboxGender.SelectedItem = "Male"
        add.TxtboxAnimalName.Text = "Rex"
        add.BtnSave.PerformClick()
        animals = OpenForm(Of Frm1Animals)()
        SelectRow(animals.DgvAnimals, "animalName", "Rex")
        animals.CmbboxNav.SelectedItem = "Milestones*"
        ClickOn(OpenForm(Of Frm1Milestones)().BtnAddNew)
        Dim newMilestone = OpenForm(Of Frm1NewMilestone)()
        newMilestone.rbAdoption.Checked = True
        newMilestone = AddPersonOnTheWay(newMilestone, "Smith")
        ' The radio choice made before adding Smith must still be set on the Frm1NewMilestone that
        ' comes back.
        Assert.True(newMilestone.rbAdoption.Checked)
        Assert.Equal("Smith added", newMilestone.lblMessage.Text)
        SelectRow(newMilestone.DgvPeople, "lastName", "Smith")
        newMilestone.BtnSave.PerformClick()
        Pump()
        Dim rex = CLng(Scalar("SELECT ID FROM animals_Table WHERE animalName = 'Rex'"))
        Assert.Equal("Adoption", LastMilestone(rex)("milestoneType"))
        ' The adoption stores the adopter's ID on the animal row, not only on the milestone.
        Assert.Equal(Scalar("SELECT ID FROM people_Table WHERE lastName = 'Smith'"), AnimalRow(rex)("personID"))
        Dim history = OpenForm(Of Frm1Milestones)()
        Assert.Equal("Adoption of Rex recorded", history.lblMessage.Text)
        ' Three rows: the Birth and Intake that Frm1Animal added, plus the Adoption.
        Assert.Equal(3, history.dgvMilestones.Rows.Count)
        history.BtnClose.PerformClick()
        Pump()
        ' After closing the history, the animals list shows no rows because Rex, its only animal,
        ' has been adopted.
        Assert.Equal(0, OpenForm(Of Frm1Animals)().DgvAnimals.Rows.Count)
        Assert.Empty(MessagesShown)
    End Sub

    <Fact>
    Public Sub ReturnedToOwnerWithTheOwnerAddedOnTheWay()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        ClickOn(AnimalMilestones(rex).BtnAddNew)
        Dim newMilestone = OpenForm(Of Frm1NewMilestone)()
        newMilestone.rbReturnedToOwner.Checked = True
        newMilestone = AddPersonOnTheWay(newMilestone, "Owens")
        Assert.True(newMilestone.rbReturnedToOwner.Checked)
        SelectRow(newMilestone.DgvPeople, "lastName", "Owens")
        newMilestone.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Returned to Owner", LastMilestone(rex)("milestoneType"))
        Assert.Equal(Scalar("SELECT ID FROM people_Table WHERE lastName = 'Owens'"), LastMilestone(rex)("personID"))
    End Sub

    <Fact>
    Public Sub QueryFindsAdoptionsAndComesBackAfterAnEdit()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim smith = AddPerson("Smith")
        Adopt(smith, rex, "150")
        ' The query is opened as if requested from Frm1Home.
        g_requestingForm = "Frm1Home"
        forwardNav("Frm1MilestoneQuery")
        Dim query = OpenForm(Of Frm1MilestoneQuery)()
        query.rbAdoption.Checked = True
        query.dtpBeginDate.Value = Today
        ' An end date before the begin date is refused before any search runs.
        query.dtpEndDate.Value = Today.AddDays(-1)
        ClickOn(query.lblGo)
        Assert.Equal("End Date cannot be before Begin Date", query.lblMessage.Text)
        query.dtpBeginDate.Value = #1/1/2024#
        query.dtpEndDate.Value = Today
        ClickOn(query.lblGo)
        Assert.Equal(1, query.dgvMilestones.Rows.Count)
        ' The results text reads "There were 1 animals" and "$150", taken from the single adoption
        ' and its fee.
        Assert.StartsWith("There were 1 animals adopted between", query.lblResults.Text)
        Assert.StartsWith("There were $150 in adoption fees", query.lblTotalDollars.Text)
        ' A name filter that matches nothing, once cleared, must bring the adoption back.
        query.TxtboxAnimalName.Text = "Zz"
        query.TxtboxAnimalName.Text = ""
        Assert.Equal(1, query.dgvMilestones.Rows.Count)

        query.dgvMilestones.Rows(0).Selected = True
        ClickOn(query.BtnEdit)
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        detail.TxtboxAmount.Text = "175"
        detail.BtnSave.PerformClick()
        Pump()
        Assert.Equal(175D, CDec(LastMilestone(rex)("amount")))
        ' After the edit the query screen returns with Adoption still chosen, its message, and the
        ' same single row.
        query = OpenForm(Of Frm1MilestoneQuery)()
        Assert.True(query.rbAdoption.Checked)
        Assert.Equal("Adoption Record Modified ", query.lblMessage.Text)
        Assert.Equal(1, query.dgvMilestones.Rows.Count)
    End Sub

    <Fact>
    Public Sub SearchFindsTheIntakeAndEditIntakeSavesIt()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        AddAnimal("Max")
        forwardNav("Frm1MilestoneSearch")
        Dim search = OpenForm(Of Frm1MilestoneSearch)()
        ' Four rows: a Birth and an Intake for each of the two animals.
        Assert.Equal(4, search.dgvMilestones.Rows.Count)
        ' The filters act as the text changes, with no button. "Int" and "Re" leave only Rex's
        ' Intake.
        search.TxtboxMilestoneType.Text = "Int"
        search.TxtboxName.Text = "Re"
        Assert.Equal(1, search.dgvMilestones.Rows.Count)
        search.dgvMilestones.Rows(0).Selected = True
        ClickOn(search.BtnEdit)
        ' An Intake row opens Frm1EditIntake, which shows the howAcquired set when the animal was
        ' added.
        Dim intake = OpenForm(Of Frm1EditIntake)()
        Assert.Equal("Stray", intake.TxtboxHowAcquired.Text)
        ' A non-numeric amount is refused. The valid save that follows changes amount, notes and
        ' date, and keeps personID 1.
        intake.TxtboxAmount.Text = "x"
        intake.BtnSave.PerformClick()
        Assert.Equal("Invalid Amount", intake.lblMessage.Text)
        intake.TxtboxAmount.Text = "30"
        intake.TxtboxNotes.Text = "Found on Main St"
        intake.dtpDate.Value = #1/12/2024#
        intake.BtnSave.PerformClick()
        Pump()
        Dim row = Query("SELECT * FROM animalMilestones_Table WHERE animalID = @p0 AND milestoneType = 'Intake'", rex).Rows(0)
        Assert.Equal(30D, CDec(row("amount")))
        Assert.Equal("Found on Main St", row("notes"))
        Assert.Equal("2024-01-12", row("milestoneDate"))
        Assert.Equal(1L, CLng(row("personID")))
        search = OpenForm(Of Frm1MilestoneSearch)()
        Assert.Equal("Intake Record Modified ", search.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub CurrentFostersListsTheFosterAndOpensItsMilestone()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        AddAnimal("Max")
        Dim smith = AddPerson("Smith")
        PeopleAction(smith, "Foster an Animal*")
        Dim foster = OpenForm(Of Frm1Foster)()
        SelectRow(foster.DgvAnimals, "ID", rex)
        foster.BtnSave.PerformClick()
        Pump()
        forwardNav("Frm1CurrentFostersQuery")
        Dim fosters = OpenForm(Of Frm1CurrentFostersQuery)()
        ' Only Rex was fostered, so the list holds one row and the count appears in lblResults.
        Assert.Equal(1, fosters.dgvFosters.Rows.Count)
        Assert.Equal("Animals in Foster Care - 1", fosters.lblResults.Text)
        ' A name that matches nothing, once cleared, lists the foster again.
        fosters.TxtboxAnimalName.Text = "Zz"
        fosters.TxtboxAnimalName.Text = ""
        Assert.Equal(1, fosters.dgvFosters.Rows.Count)
        ' Edit opens the foster's milestone detail, titled with the milestone type.
        ClickOn(fosters.BtnEdit)
        Dim detail = OpenForm(Of Frm1MilestoneDetail)()
        Assert.Equal("Foster", detail.lblTitle.Text)
        ' A person edit on the way brings the same milestone back.
        SelectRow(detail.DgvPeople, "ID", smith)
        ' Editing Smith from the detail goes through Frm1Person and must come back to the same
        ' Foster milestone with the phone saved.
        ClickOn(detail.BtnEdit)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxPhone.Text = "555-0101"
        person.BtnSave.PerformClick()
        Pump()
        detail = OpenForm(Of Frm1MilestoneDetail)()
        Assert.Equal("Foster", detail.lblTitle.Text)
        Assert.Equal("555-0101", Scalar("SELECT phone FROM people_Table WHERE ID = @p0", smith))
        detail.TxtboxNotes.Text = "Until June"
        detail.BtnSave.PerformClick()
        Pump()
        Assert.Equal("Until June", LastMilestone(rex)("notes"))
        ' Saving the detail returns to the current-fosters list with the confirmation message.
        Assert.Equal("Foster Record Modified ", OpenForm(Of Frm1CurrentFostersQuery)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PeopleMilestoneDetailDeleteRecomputesItsOwnAnimal()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim max = AddAnimal("Max")
        Dim smith = AddPerson("Smith")
        Adopt(smith, rex)
        ' The person's history opens the Adoption row while g_animalID still names another animal.
        PeopleAction(smith, "History*")
        Dim history = OpenForm(Of Frm1History)()
        SelectRow(history.dgvTransactions, "Type", "Adoption")
        ' g_animalID is pointed at Max on purpose. The delete must still recompute Rex, the animal
        ' that owns the milestone.
        g_animalID = max
        ClickOn(history.BtnEdit)
        Dim detail = OpenForm(Of Frm1PeopleMilestoneDetail)()
        detail.BtnDelete.PerformClick()
        Pump()
        ' The delete reports through g_message, and Rex falls back to Intake and becomes
        ' available.
        Assert.Equal("Milestone Deleted", g_message)
        Assert.Equal("Intake", AnimalRow(rex)("lastMilestone"))
        Assert.True(CBool(AnimalRow(rex)("available")))
    End Sub

End Class
