Imports System.Reflection

''' <summary>
''' Pet sites: from frm1PetSites to the Petfinder and RescueGroups exports, fixing the failing
''' listings on the validation screens, then reading back the CSV files and photo files written in
''' the working folder.
''' </summary>
Public Class PetSitesTests
    ''' <summary>
    ''' IDs of the three animals added in the constructor. Odd is never validated, so it stays in
    ''' the failing list in every test.
    ''' </summary>
    Private rex, tom, odd As Long

    Public Sub New()
        FreshDatabase()
        ' The export is named after petfinderID, which is why the file read back is IL99.csv.
        Query("UPDATE rescue_Table SET petfinderID = 'IL99' WHERE ID = 1")
        LogInHome()
        rex = AddAnimal("Rex", "Dog", "Beagle", "Black", "Male")
        tom = AddAnimal("Tom", "Cat", "Siamese", "Cream", "Female")
        odd = AddAnimal("Odd", "Dog", "Mutt", "Black", "Male")
        ' Rex gets photos ranked 1 and 2 and Tom one; Odd gets none, which the no-photo test
        ' relies on.
        AddPhoto(rex, "rex front.JPG", 1)
        AddPhoto(rex, "rex side.png", 2)
        AddPhoto(tom, "tom.jpg", 1)
    End Sub

    ''' <summary>An animal as Frm1Animal adds one: the animal row, a Birth and an Intake milestone.</summary>
    Private Function AddAnimal(name As String, kind As String, breed As String, color As String, gender As String) As Long
        Dim a As New cAnimals With {.animalID = animalsDB.GetAnimalIDToAssign(), .animal = kind, .animalName = name,
            .breed = breed, .color = color, .gender = gender, .description = name & ", friendly",
            .lastMilestone = "Intake", .lastMilestoneDate = #1/10/2024#, .dateOfBirth = #1/1/2020#}
        ' GetIDJustAssigned reads the ID of the row just added, so it must follow AddNewAnimal
        ' directly.
        Assert.True(animalsDB.AddNewAnimal(a))
        Dim id As Long = animalsDB.GetIDJustAssigned()
        For Each m In {New cAnimalMilestones With {.milestoneType = "Birth", .milestoneDate = #1/1/2020#},
                       New cAnimalMilestones With {.milestoneType = "Intake", .milestoneDate = #1/10/2024#}}
            m.personID = 1
            ' The milestone's animalID is an Integer while the row ID is Long; CInt throws for IDs
            ' beyond Int32 range.
            m.animalID = CInt(id)
            m.animal = kind
            m.animalName = name
            Assert.True(animalMilestoneDB.InsertAnimalMilestone(m))
        Next
        Return id
    End Function

    Private Sub AddPhoto(animalID As Long, fileName As String, rank As Integer)
        ' image500 holds the ASCII text "image of " plus the file name instead of image bytes, so
        ' the photo files the exports copy can be compared as text. @p1 fills both fileName and
        ' title.
        Query("INSERT INTO artifacts_Table (rescueID, artifactEntity, artifactType, animalID, fileName, publicityRank, title, image500) " &
              "VALUES (1, 'Animal', 'Photo', @p0, @p1, @p2, @p1, @p3)", animalID, fileName, rank, Text.Encoding.ASCII.GetBytes("image of " & fileName))
    End Sub

    Private Sub ClickControl(c As Control)
        ' OnClick is protected, so reflection raises the control's Click event; Pump then runs
        ' before control returns.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        Pump()
    End Sub

    Private Function Names(grid As DataGridView, column As String) As String
        ' Names are sorted and comma-joined so assertions do not depend on grid order. For example
        ' Odd, Rex and Tom give "Odd,Rex,Tom".
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(column).Value.ToString()).OrderBy(Function(n) n))
    End Function

    Private Sub SelectAnimals(grid As DataGridView, column As Integer, ParamArray ids As Long())
        ' Selection is cleared first, so only rows whose ID is in ids end up selected.
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            If ids.Contains(CLng(row.Cells(column).Value)) Then row.Selected = True
        Next
    End Sub

    ''' <summary>Home's Animals button, then the list's "Wide Exposure" item, then the site's button.</summary>
    Private Function OpenSite(button As String) As Form
        OpenForm(Of Frm1Home)().BtnAnimals.PerformClick()
        Dim animals = OpenForm(Of Frm1Animals)()
        ' Resetting to -1 first makes "Wide Exposure" a change even if it was already selected, so
        ' its handler runs.
        animals.CmbboxNav.SelectedIndex = -1
        animals.CmbboxNav.SelectedItem = "Wide Exposure"
        Dim sites = OpenForm(Of frm1PetSites)()
        If button = "Petfinder" Then sites.btnPetfinder.PerformClick() Else sites.btnRescueGroups.PerformClick()
        Pump()
        ' Choosing a site closes frm1PetSites.
        Assert.True(sites.IsDisposed)
        ' The newest open form is the site's list, which the caller casts to its type.
        Return Application.OpenForms.Cast(Of Form)().Last()
    End Function

    <Fact>
    Public Sub PetfinderValidationAndExportWriteTheRowsAndPhotos()
        ' The extension is what follows the last dot of the file name.
        Query("UPDATE artifacts_Table SET fileName = 'tom.at.play.jpg' WHERE animalID = @p0", tom)
        ' The extension is taken after the last dot, so 'tom.at.play.jpg' exports as tom-1.jpg.
        Dim list = CType(OpenSite("Petfinder"), frm1Petfinder)
        ' New listings have no size, so every animal fails until it is validated.
        Assert.Equal(0, list.dgvPetfinder.Rows.Count)
        list.rbFails.Checked = True
        Assert.Equal("Odd,Rex,Tom", Names(list.dgvPetfinder, "animalName"))

        For Each id In {rex, tom}
            list = OpenForm(Of frm1Petfinder)()
            list.rbFails.Checked = True
            SelectAnimals(list.dgvPetfinder, 1, id)
            ClickControl(list.BtnEdit)
            Dim validation = OpenForm(Of Frm1PetfinderValidation)()
            ' Clearing the size first triggers the size check before "M" is saved.
            validation.CmbboxSize.SelectedItem = Nothing
            validation.BtnSave.PerformClick()
            Assert.Equal("Please select a size", validation.lblMessage.Text)
            validation.CmbboxSize.SelectedItem = "M"
            validation.BtnSave.PerformClick()
            Pump()
        Next

        list = OpenForm(Of frm1Petfinder)()
        Assert.Equal("Petfinder Record Modified", list.lblMessage.Text)
        ' The default view lists passing animals: Rex and Tom after validation, while Odd still
        ' fails.
        Assert.Equal("Rex,Tom", Names(list.dgvPetfinder, "animalName"))
        list.rbFails.Checked = True
        Assert.Equal("Odd", Names(list.dgvPetfinder, "animalName"))
        list.rbPasses.Checked = True
        ' In the passes view the animal ID is in column 0, not column 1 as in the fails view.
        SelectAnimals(list.dgvPetfinder, 0, rex, tom)
        list.BtnSubmitToPetfinder.PerformClick()
        Pump()
        Assert.Equal("2 Animals in 'C:\import' ready for upload to Petfinder", g_message)

        Dim lines = File.ReadAllLines(Path.Combine("C:\import\", "IL99.csv"))
        Assert.Equal(2, lines.Length)
        Dim rexLine = lines.Single(Function(l) l.StartsWith("""" & rex & """"))
        ' Fields are quoted, and the comma in "Rex, friendly" is written as &#44; so it cannot
        ' split the field.
        Assert.StartsWith("""" & rex & """,""" & rex & """,""Rex"",""Beagle"","""",""M"",""M"",""Adult"",""Rex&#44; friendly"",""Dog"",""A""", rexLine)
        ' Photo names are ID-rank with a lower-case extension. For example, rank 1 "rex front.JPG"
        ' becomes rex-1.jpg and rank 2 "rex side.png" becomes rex-2.png.
        Assert.Contains(",""" & rex & "-1.jpg"",""" & rex & "-2.png"","""",", rexLine)
        Assert.EndsWith(""" ", rexLine)
        Assert.Contains(",""" & tom & "-1.jpg"",", lines.Single(Function(l) l.StartsWith("""" & tom & """")))
        Assert.Equal("image of rex side.png", File.ReadAllText("C:\import\photos\" & rex & "-2.png"))
        Assert.Equal("image of tom.jpg", File.ReadAllText("C:\import\photos\" & tom & "-1.jpg"))
        ' A submit with nothing selected keeps that export.
        list = CType(OpenSite("Petfinder"), frm1Petfinder)
        list.dgvPetfinder.ClearSelection()
        list.BtnSubmitToPetfinder.PerformClick()
        Assert.Equal("You must select at least one animal", list.lblMessage.Text)
        Assert.True(File.Exists(Path.Combine("C:\import\", "IL99.csv")))
    End Sub

    <Fact>
    Public Sub ValidationScreensLoadForAnAnimalWithNoPhoto()
        ' Odd has no photo; both validation screens must still load its description without
        ' showing any message.
        Dim petfinder = CType(OpenSite("Petfinder"), frm1Petfinder)
        petfinder.rbFails.Checked = True
        SelectAnimals(petfinder.dgvPetfinder, 1, odd)
        ClickControl(petfinder.BtnEdit)
        Assert.Equal("Odd, friendly", OpenForm(Of Frm1PetfinderValidation)().TxtboxDescription.Text)
        Dim rescueGroups = CType(OpenSite("RescueGroups"), Frm1RescueGroups)
        rescueGroups.rbFails.Checked = True
        SelectAnimals(rescueGroups.dgvRescueGroups, 1, odd)
        ClickControl(rescueGroups.BtnEdit)
        Assert.Equal("Odd, friendly", OpenForm(Of Frm1RescueGroupsValidation)().TxtboxDescription.Text)
        Assert.Empty(MessagesShown)
    End Sub

    <Fact>
    Public Sub RescueGroupsValidationAndExportWriteTheHeaderRowsAndPhotos()
        Query("UPDATE artifacts_Table SET fileName = 'tom.at.play.jpg' WHERE animalID = @p0", tom)
        Dim list = CType(OpenSite("RescueGroups"), Frm1RescueGroups)
        list.rbFails.Checked = True
        Assert.Equal("Odd,Rex,Tom", Names(list.dgvRescueGroups, "animalName"))

        For Each id In {rex, tom}
            list = OpenForm(Of Frm1RescueGroups)()
            list.rbFails.Checked = True
            SelectAnimals(list.dgvRescueGroups, 1, id)
            ClickControl(list.BtnEdit)
            Dim validation = OpenForm(Of Frm1RescueGroupsValidation)()
            ' This export needs both a size and a coat length before an animal passes.
            validation.CmbboxSize.SelectedItem = "Medium"
            validation.CmbboxCoatLength.SelectedItem = "Short"
            validation.BtnSave.PerformClick()
            Pump()
        Next

        list = OpenForm(Of Frm1RescueGroups)()
        Assert.Equal("Rescue Groups Record Modified", list.lblMessage.Text)
        Assert.Equal("Rex,Tom", Names(list.dgvRescueGroups, "animalName"))
        SelectAnimals(list.dgvRescueGroups, 1, rex, tom)
        list.BtnSubmitToRescueGroups.PerformClick()
        Pump()
        Assert.Equal("2 Animals in 'C:\imports' ready for upload to Rescue Groups", g_message)

        Dim lines = File.ReadAllLines(Path.Combine("C:\imports\", "DEMO.csv"))
        ' One header line plus one line each for Rex and Tom.
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("""externalID"",""status"",""internalID"",""name"",""type"",""priBreed""", lines(0))
        Assert.EndsWith("""photo3"",""photo4"" ", lines(0))
        Dim rexLine = lines.Single(Function(l) l.StartsWith("""" & rex & """"))
        Assert.StartsWith("""" & rex & """,""A"","""",""Rex"",""Dog"",""Beagle""", rexLine)
        ' Photos are referenced as ID_0, ID_1 by rank order with no extension, and the description
        ' keeps its plain comma, unlike the other export.
        Assert.Contains("""Medium"","""",""Black"","""",""Short"",""Rex, friendly"",""" & rex & "_0"",""" & rex & "_1"","""","""" ", rexLine)
        ' Copied pictures keep the original extension's case: rank 1 "rex front.JPG" becomes
        ' rex_0.JPG.
        Assert.Equal("image of rex front.JPG", File.ReadAllText("C:\imports\pictures\" & rex & "_0.JPG"))
        Assert.Equal("image of tom.jpg", File.ReadAllText("C:\imports\pictures\" & tom & "_0.jpg"))
        ' A new instance is shown directly to check that a fresh load still lists only Odd as
        ' failing.
        list = New Frm1RescueGroups()
        list.Show()
        Pump()
        list.rbFails.Checked = True
        Assert.Equal("Odd", Names(list.dgvRescueGroups, "animalName"))
    End Sub

End Class
