Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The animal jobs from Home: adding an animal (with its Birth and Intake milestones), the animal
''' list and its targets (edit, relocate, behaviours, diary, delete), the search screen and the
''' Animal and Health reports.
''' </summary>
Public Class AnimalsTests

    Public Sub New()
        ' xUnit builds a new instance of the class for each test, so every test starts from a
        ' fresh database.
        FreshDatabase()
    End Sub

    ''' <summary>Home's Animals button opens the list.</summary>
    Private Function OpenAnimals(home As Frm1Home) As Frm1Animals
        ' The click opens the list, and OpenForm then fetches it as a typed form so the test can
        ' drive its controls.
        home.BtnAnimals.PerformClick()
        Return OpenForm(Of Frm1Animals)()
    End Function

    ''' <summary>Adds an animal through the list's Add button and Frm1Animal; returns the reopened list.</summary>
    Private Function AddAnimal(animals As Frm1Animals, name As String, type As String, gender As String,
                               Optional description As String = "") As Frm1Animals
        ' Fills the type, gender, name, breed and description, and leaves both date pickers at
        ' their defaults. Saving returns to the list, so callers must use the returned list rather
        ' than the one they passed in.
        animals.BtnAddNew.PerformClick()
        Dim add = OpenForm(Of Frm1Animal)()
        add.CmbboxAnimal.SelectedItem = type
        add.CmbboxGender.SelectedItem = gender
        add.TxtboxAnimalName.Text = name
        add.TxtboxBreed.Text = "Mixed Breed"
        add.TxtboxDescription.Text = description
        add.BtnSave.PerformClick()
        Return OpenForm(Of Frm1Animals)()
    End Function

    Private Sub SelectRows(grid As DataGridView, column As String, ParamArray values As String())
        ' Clears the selection, then selects every row whose cell text equals one of the values. A
        ' value that matches no row selects nothing.
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            If values.Contains(CStr(row.Cells(column).Value)) Then row.Selected = True
        Next
    End Sub

    Private Function AnimalId(name As String) As Long
        ' Looks the animal up by name, so each test keeps its animal names unique.
        Return CLng(Scalar("SELECT ID FROM animals_Table WHERE animalName = @p0", name))
    End Function

    ''' <summary>
    ''' Renders the report's pages as print preview does, onto bitmaps (Mono's PrintDocument.Print
    ''' needs an installed printer). Returns the number of pages.
    ''' </summary>
    Private Function RenderPages(document As PrintDocument) As Integer
        ' Reflection reaches the protected OnPrintPage, which raises PrintPage to the report's
        ' handlers. The page code therefore runs with neither a printer nor a preview dialog.
        Dim onPrintPage = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pages As Integer = 0
        Do
            ' The page is 850 by 1100, letter size in hundredths of an inch. The margin rectangle
            ' leaves an inch on each side: 650 wide from 100 to 750, and 900 tall from 100 to
            ' 1000.
            Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
                Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                onPrintPage.Invoke(document, {e})
                pages += 1
                ' The loop stops when the handler leaves HasMorePages False. It also stops after
                ' 51 pages, so a handler that never finishes cannot hang the test.
                If Not e.HasMorePages OrElse pages > 50 Then Exit Do
            End Using
        Loop
        Return pages
    End Function

    <Fact>
    Public Sub AddAnimalRecordsTheAnimalWithBirthAndIntakeMilestones()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")

        ' Single also proves that adding one animal creates exactly one row.
        Dim row = Query("SELECT * FROM animals_Table").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Rex", row("animalName"))
        Assert.Equal("Dog", row("animal"))
        ' In a fresh database the first animal gets both animalID 1 and rescueID 1.
        Assert.Equal(1L, CLng(row("animalID")))
        Assert.Equal(1L, CLng(row("rescueID")))
        Assert.Equal("Intake", row("lastMilestone"))
        Assert.True(CBool(row("available")))
        Assert.Equal("At Rescue", row("location"))
        ' ORDER BY ID puts the Birth milestone first, so Rows(1) is the Intake milestone.
        Dim milestones = Query("SELECT milestoneType, personID, milestoneDate FROM animalMilestones_Table WHERE animalID = @p0 ORDER BY ID", row("ID"))
        Assert.Equal({"Birth", "Intake"}, milestones.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("milestoneType"))).ToArray())
        Assert.Equal(1L, CLng(milestones.Rows(1)("personID")))
        ' The milestone date is stored as yyyy-MM-dd text, so it is compared with today formatted
        ' the same way.
        Assert.Equal(Today.ToString("yyyy-MM-dd"), milestones.Rows(1)("milestoneDate"))

        ' Back on the list, which shows the new animal; the next animal gets ID No 2.
        Assert.Equal("Rex added", animals.lblMessage.Text)
        Assert.Equal(1, animals.DgvAnimals.Rows.Count)
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        ' The second animal added gets animalID 2.
        Assert.Equal(2L, CLng(Scalar("SELECT animalID FROM animals_Table WHERE animalName = 'Bella'")))
    End Sub

    <Fact>
    Public Sub AddAnimalSuggestsANameAndRefusesIncompleteInput()
        Dim animals = OpenAnimals(LogInHome())
        animals.BtnAddNew.PerformClick()
        Dim add = OpenForm(Of Frm1Animal)()
        ' Each save shows only the first missing item: the type, then the gender, then the name,
        ' then the dates.
        add.BtnSave.PerformClick()
        Assert.Equal("You must choose the type of animal", add.lblMessage.Text)
        add.CmbboxAnimal.SelectedItem = "Dog"
        add.BtnSave.PerformClick()
        Assert.Equal("You must choose a gender", add.lblMessage.Text)
        add.CmbboxGender.SelectedItem = "Female"
        add.BtnSave.PerformClick()
        Assert.Equal("You must enter a name", add.lblMessage.Text)
        add.BtnSuggestName.PerformClick()
        ' A female dog is offered one of these names.
        Assert.Contains(add.TxtboxAnimalName.Text, {"Bella", "Lucy", "Daisy", "Molly", "Sunny", "Pepper", "Shadow"})
        ' Intake ten days ago and birth five days ago put the birth after the intake, which is
        ' refused.
        add.dtpDateOfIntake.Value = Today.AddDays(-10)
        add.dtpDateOfBirth.Value = Today.AddDays(-5)
        add.BtnSave.PerformClick()
        Assert.Equal("Date of birth cannot be after the date of intake", add.lblMessage.Text)
        ' None of the refused saves wrote a row.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM animals_Table")))
    End Sub

    <Fact>
    Public Sub AnimalsListFiltersByNameAndSwitchesToFormerResidents()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        Assert.Equal("2 Current Residents", animals.lblAnimalCount.Text)
        ' The list filters as soon as the text is set. "Be" matches Bella and not Rex.
        animals.TxtboxAnimalName.Text = "Be"
        Assert.Equal(1, animals.DgvAnimals.Rows.Count)
        Assert.Equal("Bella", animals.DgvAnimals.Rows(0).Cells("animalName").Value)
        ' Both animals are current residents, so the former-resident view counts none.
        animals.cmdRepopulate.PerformClick()
        Assert.Equal("0 Former Residents", animals.lblAnimalCount.Text)
    End Sub

    <Fact>
    Public Sub AnimalSearchFindsEditsAndCopiesAnAnimal()
        Dim home = LogInHome()
        Dim animals = OpenAnimals(home)
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        home.AnimalsToolStripMenuItem1.PerformClick()
        Dim search = OpenForm(Of Frm1AnimalSearch)()
        Assert.Equal(2, search.DgvAnimals.Rows.Count)

        ' Two rows: edit refuses.
        search.DgvAnimals.Rows(0).Selected = True
        search.DgvAnimals.Rows(1).Selected = True
        ClickOn(search.BtnEdit)
        Assert.Equal("Please select only one animal", search.lblMessage.Text)

        ' Find: the filter runs when typing pauses, and selects a lone match.
        search.TxtboxAnimalName.Text = "Re"
        Dim waited = Stopwatch.StartNew()
        Do While search.DgvAnimals.Rows.Count <> 1 AndAlso waited.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(50)
            Pump()
        Loop
        Assert.Equal(1, search.DgvAnimals.Rows.Count)
        ' A lone match is selected automatically, which lets Edit work without a click.
        Assert.True(search.DgvAnimals.Rows(0).Selected)

        search.BtnCopySelection.PerformClick()
        ' The clipboard may be out of reach where the tests run, so either outcome passes.
        Assert.Contains(search.lblMessage.Text, {"Selection Copied", "The Clipboard could not be accessed. Please try again."})

        ClickOn(search.BtnEdit)
        Dim edit = OpenForm(Of Frm1EditAnimal)()
        Assert.Equal("Rex", edit.TxtboxAnimalName.Text)
        Assert.Equal("Dog", edit.CmbboxAnimal.Text)
        edit.TxtboxAnimalName.Text = "Rexy"
        edit.TxtboxColor.Text = "Black"
        edit.BtnSave.PerformClick()

        Dim id = AnimalId("Rexy")
        Assert.Equal("Black", Scalar("SELECT color FROM animals_Table WHERE ID = @p0", id))
        ' A rename also updates animalName in both of the animal's milestone rows, Birth and
        ' Intake.
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(*) FROM animalMilestones_Table WHERE animalID = @p0 AND animalName = 'Rexy'", id)))
        search = OpenForm(Of Frm1AnimalSearch)()
        Assert.Equal("Rexy modified", search.lblMessage.Text)
        ' The search comes back with the save message, and the edited animal is still selected.
        Assert.Equal(1, search.DgvAnimals.SelectedRows.Count)
    End Sub

    <Fact>
    Public Sub EditFromTheAnimalsListRefusesABlankName()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        SelectRows(animals.DgvAnimals, "animalName", "Rex")
        animals.BtnEdit.PerformClick()
        Dim edit = OpenForm(Of Frm1EditAnimal)()
        ' A name of a single space counts as blank.
        edit.TxtboxAnimalName.Text = " "
        edit.BtnSave.PerformClick()
        Assert.Equal("You must enter a name", edit.lblMessage.Text)
        edit.TxtboxAnimalName.Text = "Max"
        edit.BtnSave.PerformClick()
        Assert.Equal("Max modified", OpenForm(Of Frm1Animals)().lblMessage.Text)
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM animals_Table WHERE animalName = 'Max'")))
    End Sub

    <Fact>
    Public Sub AnimalsListOpensTheScreensOfTheSelectedAnimal()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        SelectRows(animals.DgvAnimals, "animalName", "Rex", "Bella")
        ' Milestones* needs exactly one animal, so with two selected no Milestones form opens.
        animals.CmbboxNav.SelectedItem = "Milestones*"
        Assert.Equal("Please select only one animal", animals.lblMessage.Text)
        Assert.Null(OpenForm(Of Frm1Milestones)())

        SelectRows(animals.DgvAnimals, "animalName", "Rex")
        animals.CmbboxNav.SelectedItem = "Health History*"
        ' The identification reads "Rex -  ID No - 1", with two spaces, built from animalID 1.
        Assert.StartsWith("Rex -  ID No - 1", OpenForm(Of Frm1HealthHistory)().lblObjectIdentification.Text)
        animals.CmbboxNav.SelectedItem = "Milestones*"
        Dim milestones = OpenForm(Of Frm1Milestones)()
        Assert.StartsWith("Rex -  ID No - 1", milestones.lblObjectIdentification.Text)
        ' The new animal has two milestones, Birth and Intake.
        Assert.Equal(2, milestones.dgvMilestones.Rows.Count)
        Assert.Equal("Rex", g_animalName)
    End Sub

    <Fact>
    Public Sub RelocateGivesTheSelectedAnimalsANewLocation()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        animals = AddAnimal(animals, "Max", "Dog", "Male")
        SelectRows(animals.DgvAnimals, "animalName", "Rex", "Bella")
        animals.CmbboxNav.SelectedItem = "Relocate**"
        Dim relocate = OpenForm(Of Frm1Relocate)()
        ' Saving with no location is refused before any animal is moved.
        relocate.BtnSave.PerformClick()
        Assert.Equal("You must enter the location of the animal", relocate.lblMessage.Text)
        relocate.TxtboxLocation.Text = "Foster Home"
        relocate.BtnSave.PerformClick()

        Assert.Equal("Foster Home", Scalar("SELECT location FROM animals_Table WHERE animalName = 'Rex'"))
        Assert.Equal("Foster Home", Scalar("SELECT location FROM animals_Table WHERE animalName = 'Bella'"))
        ' Max was not selected, so his location is unchanged.
        Assert.Equal("At Rescue", Scalar("SELECT location FROM animals_Table WHERE animalName = 'Max'"))
        Assert.Equal("New Locations(s) saved", OpenForm(Of Frm1Animals)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub BehaviorsAreRecordedForSeveralAnimalsOfOneType()
        ' Seeds one behaviour for "Dogs" so the behaviour screens have something to offer.
        Query("INSERT INTO behaviors_Table (rescueID, rescueAcronym, animal, behavior) VALUES (1, 'DEMO', 'Dogs', 'Good with cats')")
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Max", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")

        SelectRows(animals.DgvAnimals, "animalName", "Rex", "Bella")
        animals.CmbboxNav.SelectedItem = "Behaviors**"
        ' Rex is a dog and Bella a cat, so the mixed selection is refused.
        Assert.Equal("All the animals selected must be of the same type", animals.lblMessage.Text)

        ' Resetting the box makes the next choice of Behaviors** a change, so its handler runs
        ' again.
        animals.CmbboxNav.SelectedItem = ""
        SelectRows(animals.DgvAnimals, "animalName", "Rex", "Max")
        animals.CmbboxNav.SelectedItem = "Behaviors**"
        Dim behaviors = OpenForm(Of Frm1MultipleAnimalBehaviors)()
        Assert.Equal(1, behaviors.dgvBehaviors.Rows.Count)
        behaviors.dgvBehaviors.Rows(0).Selected = True
        ' This text is 27 characters long, over the 20-character limit.
        behaviors.TxtboxComments.Text = "more than twenty characters"
        behaviors.BtnSave.PerformClick()
        Assert.Equal("Comments cannot exceed 20 characters", behaviors.lblMessage.Text)
        behaviors.TxtboxComments.Text = "calm"
        ' A Yes answer is stored in yesOrNo as the text "True".
        behaviors.rbUnassignedYes.Checked = True
        behaviors.BtnSave.PerformClick()

        Dim rows = Query("SELECT animalName, behavior, yesOrNo, notes FROM animalBehaviors_Table ORDER BY animalName")
        ' One behaviour row is written for each selected animal.
        Assert.Equal({"Max", "Rex"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("animalName"))).ToArray())
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("True", r("yesOrNo")))
        Assert.Equal("Behaviors recorded", OpenForm(Of Frm1Animals)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub SingleAnimalBehaviorsAreAddedEditedAndDeleted()
        Query("INSERT INTO behaviors_Table (rescueID, rescueAcronym, animal, behavior) VALUES (1, 'DEMO', 'Dogs', 'Good with cats')")
        ' Two dog behaviours are seeded, so both are offered at first.
        Query("INSERT INTO behaviors_Table (rescueID, rescueAcronym, animal, behavior) VALUES (1, 'DEMO', 'Dogs', 'House trained')")
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        SelectRows(animals.DgvAnimals, "animalName", "Rex")
        animals.CmbboxNav.SelectedItem = "Behaviors*"
        Dim singleForm = OpenForm(Of Frm1SingleAnimalBehaviors)()
        Assert.Equal(2, singleForm.dgvBehaviors.Rows.Count)
        SelectRows(singleForm.dgvBehaviors, "behavior", "House trained")
        ' A No answer is stored as the text "False".
        singleForm.rbUnassignedNo.Checked = True
        singleForm.BtnSave.PerformClick()
        Assert.Equal("Behaviors recorded", singleForm.lblMessage.Text)
        Assert.Equal("False", Scalar("SELECT yesOrNo FROM animalBehaviors_Table WHERE behavior = 'House trained' AND animalID = @p0", AnimalId("Rex")))
        ' A recorded behaviour is no longer offered.
        Assert.Equal(1, singleForm.dgvBehaviors.Rows.Count)

        ' dgvAnimalBehaviors lists the behaviours already recorded for the animal.
        singleForm.dgvAnimalBehaviors.Rows(0).Selected = True
        singleForm.BtnEdit.PerformClick()
        Dim edit = OpenForm(Of Frm1EditBehavior)()
        ' The edit screen opens showing the stored No.
        Assert.True(edit.rbNo.Checked)
        edit.rbYes.Checked = True
        edit.TxtboxComments.Text = "mostly"
        edit.BtnSave.PerformClick()
        Assert.Equal("True", Scalar("SELECT yesOrNo FROM animalBehaviors_Table WHERE behavior = 'House trained'"))
        Assert.Equal("mostly", Scalar("SELECT notes FROM animalBehaviors_Table WHERE behavior = 'House trained'"))

        ' The behaviours screen is reopened with the message from the edit.
        singleForm = OpenForm(Of Frm1SingleAnimalBehaviors)()
        Assert.Equal("Behavior modified", singleForm.lblMessage.Text)
        singleForm.dgvAnimalBehaviors.Rows(0).Selected = True
        singleForm.BtnDelete.PerformClick()
        ' The only recorded behaviour was deleted, so the table is empty.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM animalBehaviors_Table")))
    End Sub

    <Fact>
    Public Sub DiaryEntryIsAddedForTheSelectedAnimal()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        SelectRows(animals.DgvAnimals, "animalName", "Rex")
        animals.CmbboxNav.SelectedItem = "Diary**"
        Dim diary = OpenForm(Of Frm1Diary)()
        diary.BtnAddNew.PerformClick()
        Dim entry = OpenForm(Of Frm1DiaryEntry)()
        entry.BtnSave.PerformClick()
        ' Saving with empty notes is refused.
        Assert.Equal("Notes cannot be blank", entry.lblMessage.Text)
        entry.TxtboxNotes.Text = "Walked well on the lead"
        entry.BtnSave.PerformClick()

        Assert.Equal("Walked well on the lead", Scalar("SELECT notes FROM diary_Table WHERE animalID = @p0", AnimalId("Rex")))
        diary = OpenForm(Of Frm1Diary)()
        ' The message begins with the animal's name.
        Assert.Equal("Rex Diary entry added", diary.lblMessage.Text)
        Assert.Equal(1, diary.dgvDiary.Rows.Count)
    End Sub

    <Fact>
    Public Sub AnimalReportRendersPagesAndPrintsTheProfileAfterALongStory()
        Dim home = LogInHome()
        Dim animals = OpenAnimals(home)
        ' The description is 200 copies of a 33-character sentence joined by spaces, 6,799
        ' characters in all, so the story spans several pages.
        animals = AddAnimal(animals, "Rex", "Dog", "Male", String.Join(" ", Enumerable.Repeat("Rex loves long walks in the park.", 200)))
        animals.Close()

        home.AnimalToolStripMenuItem.PerformClick()
        Dim selection = OpenForm(Of Frm1AnimalSelection)()
        ClickOn(selection.BtnAnimalReport)
        ' Asking for a report with no animal selected is refused.
        Assert.Equal("Please select an animal", selection.lblMessage.Text)
        selection.DgvAnimals.Rows(0).Selected = True
        ClickOn(selection.BtnAnimalReport)
        Dim report = OpenForm(Of Frm1AnimalReport)()
        Assert.Contains("Rex", report.lblObjectIdentification.Text)
        Dim storyPages = RenderPages(report.dlgPrintPreview.Document)
        ' The long story needs at least two pages.
        Assert.True(storyPages >= 2)
        Assert.False(MessageShown("Error occurred during form loading"))
        report.Close()
        selection.Close()

        ' With a behaviour to report, the personality profile follows the story on a page of its own.
        Query("INSERT INTO behaviors_Table (rescueID, rescueAcronym, animal, behavior) VALUES (1, 'DEMO', 'Dogs', 'Good with cats')")
        home.AnimalToolStripMenuItem.PerformClick()
        selection = OpenForm(Of Frm1AnimalSelection)()
        selection.DgvAnimals.Rows(0).Selected = True
        ClickOn(selection.BtnAnimalReport)
        report = OpenForm(Of Frm1AnimalReport)()
        ' The only change from the first run is the seeded behaviour, which adds exactly one page.
        Assert.Equal(storyPages + 1, RenderPages(report.dlgPrintPreview.Document))
    End Sub

    <Fact>
    Public Sub HealthReportRendersAPageForEachSelectedAnimal()
        Dim home = LogInHome()
        Dim animals = OpenAnimals(home)
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        animals.Close()
        ' Only Rex gets a health record, inserted directly.
        Query("INSERT INTO animalHealth_Table (rescueID, animalID, animalName, type, kind, status, actionDate, notes) VALUES (1, @p0, 'Rex', 'Note', 'Note', 'Complete', '2024-03-01', 'Ear check')", AnimalId("Rex"))

        home.AnimalHealthToolStripMenuItem1.PerformClick()
        Dim selection = OpenForm(Of Frm1AnimalSelection)()
        Assert.Equal("Animal Health Selection", selection.lblTitle.Text)
        selection.DgvAnimals.Rows(0).Selected = True
        selection.DgvAnimals.Rows(1).Selected = True
        ' Sets Yes in advance as the answer to any message box the report click raises.
        MessageBoxAnswer = DialogResult.Yes
        ClickOn(selection.BtnAnimalReport)
        Dim report = OpenForm(Of Frm1AnimalHealthReport)()
        Assert.NotNull(report)
        Assert.Equal("Multiple Animals Selected", report.lblObjectIdentification.Text)
        ' Two pages are rendered, one for each selected animal, including Bella with no health
        ' records.
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
    End Sub

    <Fact>
    Public Sub DeleteRemovesAnAnimalWithNothingAfterItsIntake()
        Dim animals = OpenAnimals(LogInHome())
        animals = AddAnimal(animals, "Rex", "Dog", "Male")
        animals = AddAnimal(animals, "Bella", "Cat", "Female")
        ' A Foster milestone dated after Bella's intake is what blocks her deletion.
        Query("INSERT INTO animalMilestones_Table (rescueID, animalID, milestoneType, milestoneDate, personID) VALUES (1, @p0, 'Foster', '2099-01-01', 1)", AnimalId("Bella"))

        animals.BtnDelete.PerformClick()
        ' Deleting with no selection is refused.
        Assert.Equal("Please select an animal", animals.lblMessage.Text)
        SelectRows(animals.DgvAnimals, "animalName", "Bella")
        animals.BtnDelete.PerformClick()
        Assert.Equal("Bella has milestones after intake and cannot be deleted", animals.lblMessage.Text)

        Dim rexId = AnimalId("Rex")
        SelectRows(animals.DgvAnimals, "animalName", "Rex")
        animals.BtnDelete.PerformClick()
        ' A confirmation naming the animal is shown before deletion.
        Assert.True(MessageShown("Confirm deletion of Rex"))
        Assert.Equal("Rex Deleted", animals.lblMessage.Text)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM animals_Table WHERE ID = @p0", rexId)))
        ' Rex's milestones are deleted along with him.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM animalMilestones_Table WHERE animalID = @p0", rexId)))
        ' Only Bella remains on the list.
        Assert.Equal(1, animals.DgvAnimals.Rows.Count)
    End Sub

End Class
