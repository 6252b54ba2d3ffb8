Imports System.Reflection

''' <summary>
''' Attachments: photos, documents and notes attached to a person, an animal or the rescue through
''' Frm1Attachments and Frm1Attachment, opened from the screens that open them, and where the
''' stored pictures show again (the person's screens, the logo at login).
''' </summary>
Public Class AttachmentsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts on a fresh database and can
    ''' read its rows as Rows(0) or MAX(ID).
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>No screen on the way may have failed (its "Error occurred ..." message box).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after every test, so a screen that fails along the way fails the
        ' test that drove it, even when all of that test's own asserts passed.
        Assert.DoesNotContain(MessagesShown, Function(m) m.Contains("Error"))
    End Sub

    ''' <summary>
    ''' Writes a solid-colour PNG of the given pixel size into the working directory and returns its
    ''' full path. The size is what the scaling asserts below trace through.
    ''' </summary>
    Private Shared Function NewPhotoFile(name As String, width As Integer, height As Integer) As String
        Dim file = Path.Combine(Directory.GetCurrentDirectory(), name)
        ' The Using blocks dispose the Graphics before the bitmap is saved, and release the bitmap
        ' once the file is written.
        Using picture As New Bitmap(width, height)
            Using g = Graphics.FromImage(picture)
                g.Clear(Color.SteelBlue)
            End Using
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Turns a stored image blob back into an Image so a test can compare its pixel Size. The cast
    ''' needs the column to hold a Byte array.
    ''' </summary>
    Private Shared Function ImageOf(bytes As Object) As Image
        Return Image.FromStream(New MemoryStream(CType(bytes, Byte())))
    End Function

    ''' <summary>Add New, fill the attachment (the file as the Browse dialog leaves it), Save.</summary>
    Private Shared Function AddAttachment(attachments As Frm1Attachments, type As String, title As String, notes As String, file As String) As Frm1Attachments
        attachments.BtnAddNew.PerformClick()
        Dim detail = OpenForm(Of Frm1Attachment)()
        ' The type radio button is found by its caption. First throws if no button in the group
        ' carries that text.
        detail.grpboxType.Controls.OfType(Of RadioButton)().First(Function(rb) rb.Text = type).Checked = True
        detail.TxtboxTitle.Text = title
        detail.TxtboxNotes.Text = notes
        ' The path is written straight into the text box in place of the Browse dialog.
        detail.TxtboxFileName.Text = file
        detail.BtnSave.PerformClick()
        ' Callers go on with the Frm1Attachments found after Save, not with the instance they
        ' passed in.
        Return OpenForm(Of Frm1Attachments)()
    End Function

    Private Shared Function OpenRescueAttachments(home As Frm1Home) As Frm1Attachments
        home.BtnOrganizationalInfo.PerformClick()
        ' The rescue's attachments are reached only through the organisational info screen's
        ' attachments picture box.
        ClickOn(OpenForm(Of Frm1RescueInfo)().PicboxAttachments)
        Return OpenForm(Of Frm1Attachments)()
    End Function

    <Fact>
    Public Sub PhotoAttachedToAPersonShowsAsHisThumbnail()
        Dim home = LogInHome()
        Assert.True(peopleDB.InsertPerson(New cPeople With {.lastName = "Walker", .firstName = "Wendy"}))
        ' This is read right after the insert, so on the fresh database MAX(ID) is the person just
        ' added.
        Dim personID = CLng(Scalar("SELECT MAX(ID) FROM people_Table"))
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        ' Frm1People's own load (People area) is not checked here.
        MessagesShown.Clear()
        ' The row is located by last name, not by position, because the grid's sort order is not
        ' assumed.
        Dim index = people.DgvPeople.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("lastName").Value) = "Walker").Index
        people.DgvPeople.Rows(index).Selected = True
        ClickOn(people.PicboxAttachments)

        Dim attachments = OpenForm(Of Frm1Attachments)()
        Assert.Contains("Wendy", attachments.lblObjectIdentification.Text)
        ' A person with no photo attachment shows no header picture.
        Assert.Null(attachments.picboxPhoto.Image)
        attachments = AddAttachment(attachments, "Photo", "Portrait", "At the gala", NewPhotoFile("wendy.png", 1000, 800))
        Assert.Equal("Portrait saved", attachments.lblMessage.Text)
        Assert.Equal(1, attachments.dgvAttachments.RowCount)
        ' Rows(0) is the only attachment in the fresh database.
        Dim row = Query("SELECT * FROM artifacts_Table").Rows(0)
        Assert.Equal("Person", row("artifactEntity"))
        Assert.Equal(personID, row("personID"))
        Assert.Equal("wendy.png", row("fileName"))
        ' Both stored images keep the source's aspect ratio. The 1000x800 file scaled to width 500
        ' halves the height to 400. Scaled to width 150 it multiplies by 0.15, giving 120.
        Assert.Equal(New Size(500, 400), ImageOf(row("image500")).Size)
        Assert.Equal(New Size(150, 120), ImageOf(row("imageThumbnail")).Size)

        ' Frm1People shows the thumbnail of the clicked person ...
        people.DgvPeople.CurrentCell = people.DgvPeople.Rows(index).Cells("lastName")
        people.DgvPeople.Rows(index).Selected = True
        ' Control.OnMouseClick is protected, so it is invoked through reflection. That runs the
        ' grid's mouse-click handler for the current row as a real click would.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(people.DgvPeople, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Assert.Equal(New Size(150, 120), people.picboxPhoto.Image.Size)
        ' ... and the screens it opens show it in their header.
        attachments.Close()
        ' Reopening attachments for the same person checks that its header loads the stored
        ' thumbnail too.
        ClickOn(people.PicboxAttachments)
        Assert.Equal(New Size(150, 120), OpenForm(Of Frm1Attachments)().picboxPhoto.Image.Size)
    End Sub

    <Fact>
    Public Sub DocumentAttachedToAnAnimalIsWrittenOutWhenOpened()
        ' An animal added from Frm1Animals, then its SOAPs from the animals' action list.
        LogInHome().BtnAnimals.PerformClick()
        OpenForm(Of Frm1Animals)().BtnAddNew.PerformClick()
        Dim add = OpenForm(Of Frm1Animal)()
        ' SelectedItem only takes a string that matches one of the combo's items exactly.
        add.CmbboxAnimal.SelectedItem = "Dog"
        add.CmbboxGender.SelectedItem = "Male"
        add.TxtboxAnimalName.Text = "Rex"
        add.TxtboxBreed.Text = "Beagle"
        add.BtnSave.PerformClick()
        ' Read before any other insert, so it is the animal just saved.
        Dim animalID = CLng(Scalar("SELECT MAX(ID) FROM animals_Table"))
        Dim animals = OpenForm(Of Frm1Animals)()
        animals.DgvAnimals.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("animalName").Value) = "Rex").Selected = True
        animals.CmbboxNav.SelectedItem = "SOAPs*"
        ' Pump runs before OpenForm so the screen opened by the nav selection can be found.
        Pump()
        ' A PCO looked up meanwhile (as Frm1NewMilestone does) leaves the person's globals set.
        Assert.True(peopleDB.InsertPerson(New cPeople With {.lastName = "Owner", .firstName = "Olga"}))
        g_peopleIDs.Clear()
        g_peopleIDs.Add(CStr(Scalar("SELECT MAX(ID) FROM people_Table")))
        peopleDB.SetPCOGlobals()
        ClickOn(OpenForm(Of Frm1SOAPs)().BtnAttachments)

        Dim attachments = OpenForm(Of Frm1Attachments)()
        Assert.Contains("Rex", attachments.lblObjectIdentification.Text)
        ' The content is plain ASCII behind a PDF header. The documents column must hold these
        ' exact bytes.
        Dim content = Text.Encoding.ASCII.GetBytes("%PDF-1.4 rabies certificate")
        Dim document = Path.Combine(Directory.GetCurrentDirectory(), "rabies.pdf")
        File.WriteAllBytes(document, content)
        attachments = AddAttachment(attachments, "Document", "Rabies certificate", "Valid to 2027", document)
        Assert.Equal("Rabies certificate saved", attachments.lblMessage.Text)
        Dim row = Query("SELECT * FROM artifacts_Table").Rows(0)
        Assert.Equal("Animal", row("artifactEntity"))
        Assert.Equal(animalID, row("animalID"))
        Assert.Equal(content, row("documents"))

        Dim written = Path.Combine(Path.GetTempPath(), "rabies.pdf")
        ' The expected copy is the file's own name in the temp folder. It is deleted first, so the
        ' read below proves BtnOpen wrote it now.
        File.Delete(written)
        attachments.dgvAttachments.Rows(0).Selected = True
        attachments.BtnOpen.PerformClick()
        Assert.Equal(content, File.ReadAllBytes(written))
    End Sub

    <Fact>
    Public Sub PhotoAttachedToAnAnimalShowsInHisScreens()
        LogInHome().BtnAnimals.PerformClick()
        OpenForm(Of Frm1Animals)().BtnAddNew.PerformClick()
        Dim add = OpenForm(Of Frm1Animal)()
        add.CmbboxAnimal.SelectedItem = "Cat"
        add.CmbboxGender.SelectedItem = "Female"
        add.TxtboxAnimalName.Text = "Tabby"
        add.TxtboxBreed.Text = "Mixed Breed"
        add.BtnSave.PerformClick()
        Dim animals = OpenForm(Of Frm1Animals)()
        Dim row = animals.DgvAnimals.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("animalName").Value) = "Tabby")
        row.Selected = True
        animals.CmbboxNav.SelectedItem = "Attachments*"
        Pump()
        ' Only the stored row matters here, so the attachments screen is closed straight away.
        AddAttachment(OpenForm(Of Frm1Attachments)(), "Photo", "Tabby", "At intake", NewPhotoFile("tabby.png", 300, 260)).Close()

        ' Clearing and reselecting leaves that one row selected for the next nav action.
        animals.DgvAnimals.ClearSelection()
        row.Selected = True
        animals.CmbboxNav.SelectedItem = "Health History*"
        Pump()
        ' The 300x260 photo scaled to width 150 gives height 130 (260 × 0.5).
        Assert.Equal(New Size(150, 130), OpenForm(Of Frm1HealthHistory)().picboxPhoto.Image.Size)
    End Sub

    <Fact>
    Public Sub PhotoAndDocumentAttachedToAnEventAreListedForItAlone()
        Dim home = LogInHome()
        Assert.True(eventsDB.InsertEvent(New cEvent With {.eventName = "Spring Gala", .eventDate = New Date(2025, 6, 1), .location = "City Park"}))
        ' The ID is taken before the second event is inserted; afterwards MAX(ID) would be the
        ' other event.
        Dim galaID = CLng(Scalar("SELECT MAX(ID) FROM events_Table"))
        Assert.True(eventsDB.InsertEvent(New cEvent With {.eventName = "Fun Run", .eventDate = New Date(2025, 7, 1), .location = "Lake"}))
        home.BtnEvents.PerformClick()
        Dim events = OpenForm(Of Frm1Events)()
        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        ClickOn(events.PicboxAttachments)

        Dim attachments = OpenForm(Of Frm1Attachments)()
        Assert.Contains("Spring Gala", attachments.lblObjectIdentification.Text)
        attachments = AddAttachment(attachments, "Photo", "Stage", "Main stage", NewPhotoFile("stage.png", 200, 100))
        Dim document = Path.Combine(Directory.GetCurrentDirectory(), "program.pdf")
        File.WriteAllBytes(document, Text.Encoding.ASCII.GetBytes("%PDF-1.4 program"))
        attachments = AddAttachment(attachments, "Document", "Program", "Running order", document)
        Assert.Equal(2, attachments.dgvAttachments.RowCount)
        ' @p0 is bound to the first event's ID, so both attachments must carry that eventID.
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM artifacts_Table WHERE artifactEntity = 'Event' AND eventID = @p0", galaID))
        attachments.Close()

        events = OpenForm(Of Frm1Events)()
        SelectRow(events.dgvEvents, "eventName", "Fun Run")
        ClickOn(events.PicboxAttachments)
        ' The second event lists none of them, which shows the list is filtered by the selected
        ' event.
        Assert.Equal(0, OpenForm(Of Frm1Attachments)().dgvAttachments.RowCount)
    End Sub

    <Fact>
    Public Sub RescuePhotoTitledLogoShowsAtLogin()
        Dim home = LogInHome()
        ' Before any rescue photo exists, the login screen shows no logo.
        Assert.Null(home.picboxLogo.Image)
        Dim attachments = AddAttachment(OpenRescueAttachments(home), "Photo", "logo", "Our logo", NewPhotoFile("logo.png", 300, 300))
        Assert.Equal("logo saved", attachments.lblMessage.Text)
        ' Rescue attachments are keyed by resqID 1 rather than a person, animal or event.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM artifacts_Table WHERE artifactEntity = 'Rescue' AND resqID = 1"))

        ' Closing everything and logging in again makes Home reload the logo from the stored photo
        ' titled "logo". The 300x300 file becomes a 150x150 thumbnail.
        CloseAllForms()
        home = LogInHome()
        Assert.Equal(New Size(150, 150), home.picboxLogo.Image.Size)
    End Sub

    <Fact>
    Public Sub AttachmentsAreNumberedEditedAndDeleted()
        Dim home = LogInHome()
        Dim attachments = OpenRescueAttachments(home)
        attachments = AddAttachment(attachments, "Photo", "Shelter", "Front door", NewPhotoFile("front.png", 200, 100))
        attachments = AddAttachment(attachments, "Photo", "Kennels", "Back yard", NewPhotoFile("back.png", 200, 100))
        Dim rows = Query("SELECT title, sequenceNo FROM artifacts_Table ORDER BY ID")
        ' Sequence numbers run 1, 2 in the order the rescue's attachments were added.
        Assert.Equal(1L, rows.Rows(0)("sequenceNo"))
        Assert.Equal(2L, rows.Rows(1)("sequenceNo"))

        attachments.dgvAttachments.ClearSelection()
        ' Selection is cleared first, so Edit acts on the one row picked by title.
        attachments.dgvAttachments.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("title").Value) = "Kennels").Selected = True
        attachments.BtnEdit.PerformClick()
        Dim detail = OpenForm(Of Frm1Attachment)()
        ' Edit opens the detail with the saved type and notes loaded.
        Assert.True(detail.rbPhoto.Checked)
        Assert.Equal("Back yard", detail.TxtboxNotes.Text)
        detail.TxtboxTitle.Text = "Kennels 2025"
        detail.BtnSave.PerformClick()
        attachments = OpenForm(Of Frm1Attachments)()
        Assert.Equal("Kennels 2025 modified", attachments.lblMessage.Text)
        ' Changing only the title keeps the stored file and images. The 200x100 photo's thumbnail
        ' stays at width 150 and height 75.
        Dim edited = Query("SELECT imageThumbnail, fileName FROM artifacts_Table WHERE title = 'Kennels 2025'").Rows(0)
        Assert.Equal("back.png", edited("fileName"))
        Assert.Equal(New Size(150, 75), ImageOf(edited("imageThumbnail")).Size)

        attachments.dgvAttachments.ClearSelection()
        attachments.dgvAttachments.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("title").Value) = "Shelter").Selected = True
        ' Yes answers the delete confirmation.
        MessageBoxAnswer = DialogResult.Yes
        attachments.BtnDelete.PerformClick()
        Assert.Equal("Shelter deleted", attachments.lblMessage.Text)
        Assert.Equal(1, attachments.dgvAttachments.RowCount)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM artifacts_Table WHERE title = 'Shelter'"))
    End Sub

    <Fact>
    Public Sub AttachmentSaveShowsTheMessagesItChecksFor()
        Dim home = LogInHome()
        ' Save is pressed on an empty detail form, then fields are filled in one at a time.
        OpenRescueAttachments(home).BtnAddNew.PerformClick()
        Dim detail = OpenForm(Of Frm1Attachment)()
        detail.BtnSave.PerformClick()
        ' The checks run in order — type, then title, then notes — and each Save stops at the
        ' first one that fails.
        Assert.Equal("You must indicate a type", detail.lblMessage.Text)
        detail.rbTextual.Checked = True
        detail.BtnSave.PerformClick()
        Assert.Equal("You must enter a title", detail.lblMessage.Text)
        detail.TxtboxTitle.Text = "Board minutes"
        detail.BtnSave.PerformClick()
        Assert.Equal("You must enter notes", detail.lblMessage.Text)
        ' No failed Save writes a row.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM artifacts_Table"))
    End Sub

End Class
