Imports System.Reflection

''' <summary>
''' People, companies and organizations (PCOs): adding and editing through Frm1People and
''' Frm1Person, the search, the history, volunteers, the mail lists with their export, and deleting
''' a PCO whose records move to another.
''' </summary>
Public Class PeopleTests

    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>Adds a PCO from Home's People screen through Frm1Person and returns its ID.</summary>
    Friend Shared Function AddPerson(lastName As String, firstName As String, Optional email As String = "") As Long
        ' Reuses an open Home form if there is one and logs in otherwise, so a test can call
        ' AddPerson several times in a row without opening a second Home.
        Dim home = OpenForm(Of Frm1Home)()
        If home Is Nothing Then home = LogInHome()
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        Press(people.BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxLastName.Text = lastName
        person.TxtboxFirstName.Text = firstName
        ' Every PCO added here gets the same street, city, state and zip, which is why tests can
        ' assert "1 Elm St" and "Springfield" without setting them.
        person.TxtboxStreet.Text = "1 Elm St"
        person.TxtboxCity.Text = "Springfield"
        person.TxtboxState.Text = "IL"
        person.TxtboxZip.Text = "62701"
        person.TxtboxEmail.Text = email
        person.BtnSave.PerformClick()
        Pump()
        ' The new ID is looked up by last name alone, so each test gives its PCOs distinct last
        ' names. Two rows named Baker would make this lookup ambiguous.
        Return CLng(Scalar("SELECT ID FROM people_Table WHERE lastName = @p0", lastName))
    End Function

    ''' <summary>
    ''' Renders the pages as print preview does, onto bitmaps (Mono's PrintDocument.Print needs an
    ''' installed printer). Returns the number of pages.
    ''' </summary>
    Private Shared Function RenderPages(document As Printing.PrintDocument) As Integer
        ' OnPrintPage is protected, so it is reached through reflection. This raises the
        ' document's PrintPage handler directly, with no print controller or printer involved.
        Dim onPrintPage = GetType(Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pages As Integer = 0
        Do
            ' 850 by 1100 in hundredths of an inch is an 8.5 by 11 inch page. The margin rectangle
            ' (100,100,650,900) leaves one inch on each side: 100 + 650 = 750 and 850 − 750 = 100.
            Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
                Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                onPrintPage.Invoke(document, {e})
                pages += 1
                ' Stops when the handler reports no further page. The 50 check caps the count:
                ' after page 51, pages is 51 > 50 and the loop exits, so the result is at most 51.
                If Not e.HasMorePages OrElse pages > 50 Then Exit Do
            End Using
        Loop
        Return pages
    End Function

    <Fact>
    Public Sub AddPersonFromPeopleShowsThemInTheList()
        Dim id = AddPerson("Baker", "Ann")
        Dim row = Query("SELECT firstName, street, mailList, entityType, enteredBy FROM people_Table WHERE ID = @p0", id).Rows(0)
        Assert.Equal("Ann", row("firstName"))
        Assert.Equal("1 Elm St", row("street"))
        ' AddPerson never touches the mail-list checkbox, so True here shows that a new PCO starts
        ' on the mail list.
        Assert.Equal(True, row("mailList"))
        Assert.Equal("Person", row("entityType"))
        Assert.Equal("admin", row("enteredBy"))
        Dim people = OpenForm(Of Frm1People)()
        Assert.Equal("Baker, Ann added", people.lblMessage.Text)
        Assert.Contains(people.DgvPeople.Rows.Cast(Of DataGridViewRow)(), Function(r) CLng(r.Cells("ID").Value) = id)
        ' A successful save closes Frm1Person, so OpenForm finds none left open.
        Assert.Null(OpenForm(Of Frm1Person)())
    End Sub

    <Fact>
    Public Sub EditPersonFromPeopleSavesTheChangesAndTheAnimalsLocation()
        Dim id = AddPerson("Baker", "Ann")
        ' The animal's location holds the owner's "Last, First" name, so renaming the person must
        ' also rewrite this text. The check on location below verifies that.
        Query("INSERT INTO animals_Table (rescueID, personID, location) VALUES (1, @p0, 'Baker, Ann')", id)
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", id)
        Press(people.BtnEdit)
        Dim person = OpenForm(Of Frm1Person)()
        Assert.Equal("Baker", person.TxtboxLastName.Text)
        Assert.Equal("Springfield", person.TxtboxCity.Text)
        person.TxtboxLastName.Text = "Cole"
        person.chkboxMailList.Checked = False
        ' Unchecking the mail list goes with a reason, saved to reasonForMailListExclusion.
        person.TxtboxReasonForExclusion.Text = "Asked"
        person.BtnSave.PerformClick()
        Pump()
        Dim row = Query("SELECT lastName, mailList, reasonForMailListExclusion FROM people_Table WHERE ID = @p0", id).Rows(0)
        Assert.Equal("Cole", row("lastName"))
        Assert.Equal(False, row("mailList"))
        Assert.Equal("Asked", row("reasonForMailListExclusion"))
        Assert.Equal("Cole, Ann", Scalar("SELECT location FROM animals_Table WHERE personID = @p0", id))
        Assert.Equal("Cole, Ann modified", OpenForm(Of Frm1People)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PersonSaveWantsALastName()
        ' The form is opened without AddPerson, so the save fails before any row for Ann exists.
        LogInHome().BtnPCOs.PerformClick()
        Press(OpenForm(Of Frm1People)().BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxFirstName.Text = "Ann"
        person.BtnSave.PerformClick()
        Assert.Equal("You must enter a last name or company name", person.lblMessage.Text)
        ' A count of zero shows the missing last name blocked the insert, not just that a message
        ' appeared.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM people_Table WHERE firstName = 'Ann'")))
    End Sub

    <Fact>
    Public Sub PeopleListFiltersByTypeAndPutsOnTheMailList()
        Dim ann = AddPerson("Baker", "Ann")
        ' Ann is taken off the mail list so that "Add to Mail List" has a change to make.
        Query("UPDATE people_Table SET mailList = 0 WHERE ID = @p0", ann)
        ' The company is inserted straight into the table, giving the type filter a second entity
        ' type besides the Person that Frm1Person adds.
        Query("INSERT INTO people_Table (rescueID, systemRecord, lastName, firstName, entityType, mailList, flag) VALUES (1, 0, 'Acme', '', 'Company', 0, 0)")
        ' Forms are closed and Home reopened so the People list is loaded again with both rows.
        CloseAllForms()
        LogInHome().BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        Assert.Equal("2 PCOs", people.lblCount.Text)
        ' A name that matches nothing, once cleared, lists everyone again.
        people.TxtboxLastName.Text = "Zz"
        people.TxtboxLastName.Text = ""
        Assert.Equal(2, people.DgvPeople.Rows.Count)
        ' Index 1 of the type filter keeps only people. Of the two PCOs, Ann is a Person and Acme
        ' a Company, so the count drops from 2 to 1.
        people.CmbboxShowEntityType.SelectedIndex = 1
        Assert.Equal("1 People", people.lblCount.Text)
        SelectRow(people.DgvPeople, "ID", ann)
        ' Choosing a nav item acts at once on the selected rows; no separate button press is
        ' needed.
        people.CmbboxNav.SelectedItem = "Add to Mail List**"
        Assert.Equal("PCO(s) added to mail list", people.lblMessage.Text)
        Assert.Equal(True, Scalar("SELECT mailList FROM people_Table WHERE ID = @p0", ann))
        ' With no row selected, the History item only shows a prompt.
        people.DgvPeople.ClearSelection()
        people.CmbboxNav.SelectedItem = "History*"
        Assert.Equal("Please select a PCO", people.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PeopleSearchFindsAPersonAndReturnsFromTheirHistory()
        Dim id = AddPerson("Baker", "Ann")
        AddPerson("Cole", "Bob")
        ' The notes contain %, brackets and *, so the search below shows that these characters are
        ' matched literally.
        Query("UPDATE people_Table SET notes = 'Gives 50% at [fairs]*' WHERE ID = @p0", id)
        CloseAllForms()
        ' The menu item, not the People button, opens the search form.
        LogInHome().PCOsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1PeopleSearch)()
        ' Wildcard and bracket characters typed in a box match themselves.
        search.TxtboxNotes.Text = "50% at [fairs]*"
        Assert.Equal(1, search.DgvPeople.Rows.Count)
        search.TxtboxNotes.Text = String.Empty
        ' Notes are cleared first so only the name filter applies. "Bak" matches Baker but not
        ' Cole.
        search.TxtboxLastName.Text = "Bak"
        Assert.Equal(1, search.DgvPeople.Rows.Count)
        search.DgvPeople.Rows(0).Selected = True
        search.BtnHistory.PerformClick()
        Pump()
        ' Opening history from the search leaves g_requestingForm naming the search form.
        Assert.Equal("Frm1PeopleSearch", g_requestingForm)
        Dim history = OpenForm(Of Frm1History)()
        Assert.StartsWith("Baker, Ann", history.lblObjectIdentification.Text)
        search.DgvPeople.Rows(0).Selected = True
        Press(search.BtnEdit)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxPhone.Text = "555-0101"
        person.BtnSave.PerformClick()
        Pump()
        Assert.Equal("555-0101", Scalar("SELECT phone FROM people_Table WHERE ID = @p0", id))
        ' After the save, the message appears on the search form rather than on the People list.
        Assert.Equal("Baker, Ann modified", OpenForm(Of Frm1PeopleSearch)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub MailListAndNotesColumnsShowTheStoredValues()
        Dim id = AddPerson("Baker", "Ann")
        ' A known notes value lets each grid's notesColumn be compared with what is stored.
        Query("UPDATE people_Table SET notes = 'Likes cats' WHERE ID = @p0", id)
        CloseAllForms()
        Dim home = LogInHome()
        ' Opens the three grids that list PCOs: People, the search, and Mail Lists, which is
        ' reached through the query form.
        home.BtnPCOs.PerformClick()
        home.PCOsToolStripMenuItem.PerformClick()
        home.BtnMailLists.PerformClick()
        Dim mailQuery = OpenForm(Of Frm1MailListQuery)()
        ' "All good mail" lists Ann, who is still on the mail list from AddPerson, so row 0 of
        ' every grid is her.
        mailQuery.rbAllGoodMail.Checked = True
        Press(mailQuery.lblGo)
        For Each grid In {OpenForm(Of Frm1People)().DgvPeople, OpenForm(Of Frm1PeopleSearch)().DgvPeople, OpenForm(Of Frm1MailLists)().DgvPeople}
            ' The chk column mirrors the stored mailList value, which is true for Ann.
            Assert.True(CBool(grid.Rows(0).Cells("chk").Value))
            Assert.Equal("Likes cats", grid.Rows(0).Cells("notesColumn").Value)
        Next
    End Sub

    <Fact>
    Public Sub ClickingAPersonShowsTheirPhotoThumbnail()
        Dim id = AddPerson("Baker", "Ann")
        ' A real 8 by 6 PNG is used so the thumbnail decodes and its width can be checked.
        Dim png As Byte()
        Using bmp As New Bitmap(8, 6), ms As New MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            png = ms.ToArray()
        End Using
        ' The photo is attached to the person as a Person artifact with publicity rank 1, stored
        ' in imageThumbnail.
        Query("INSERT INTO artifacts_Table (rescueID, personID, artifactEntity, artifactType, publicityRank, imageThumbnail) VALUES (1, @p0, 'Person', 'Photo', 1, @p1)", id, png)
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", id)
        people.DgvPeople.CurrentCell = people.DgvPeople.SelectedRows(0).Cells("lastName")
        ' OnMouseClick is protected, so reflection raises the grid's MouseClick as a left click at
        ' (5,5) on the current cell set just above.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(people.DgvPeople, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Assert.NotNull(people.picboxPhoto.Image)
        ' A width of 8 shows that the stored bytes themselves were loaded into the picture box.
        Assert.Equal(8, people.picboxPhoto.Image.Width)
    End Sub

    <Fact>
    Public Sub VolunteerIsAddedFromPeopleAndEditedFromVolunteers()
        Dim id = AddPerson("Baker", "Ann")
        ' Two interest options are added. SetItemChecked(1) below relies on the list showing them
        ' in insertion order, so item 1 is Fundraising.
        Query("INSERT INTO volunteerInterestPossibility_Table (rescueID, interest) VALUES (1, 'Dog walking'), (1, 'Fundraising')")
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", id)
        ' The Volunteer* nav item opens Frm1Volunteer for the selected PCO.
        people.CmbboxNav.SelectedItem = "Volunteer*"
        Pump()
        Dim volunteer = OpenForm(Of Frm1Volunteer)()
        volunteer.chklstboxSpecialInterests.SetItemChecked(1, True)
        volunteer.TxtboxNotes.Text = "Weekends"
        volunteer.BtnSave.PerformClick()
        Pump()
        Dim row = Query("SELECT active, notes, dateActive, dateInactive FROM volunteers_Table WHERE personID = @p0", id).Rows(0)
        Assert.Equal(True, row("active"))
        Assert.Equal("Weekends", row("notes"))
        ' An active volunteer's dateInactive is stored as 1900-01-01.
        Assert.Equal("1900-01-01", row("dateInactive"))
        Assert.Equal("Fundraising", Scalar("SELECT interest FROM volunteerInterests_Table WHERE personID = @p0", id))

        CloseAllForms()
        LogInHome().BtnVolunteers.PerformClick()
        Dim volunteers = OpenForm(Of Frm1Volunteers)()
        ' The count label counts active volunteers, and Ann is the only one.
        Assert.Equal("1 Active Volunteers", volunteers.lblCount.Text)
        volunteers.dgvVolunteers.Rows(0).Selected = True
        Press(volunteers.BtnEdit)
        volunteer = OpenForm(Of Frm1Volunteer)()
        Assert.Equal("Weekends", volunteer.TxtboxNotes.Text)
        Assert.True(volunteer.chklstboxSpecialInterests.GetItemChecked(1))
        volunteer.rbInactive.Checked = True
        ' An inactive date one day before the active date must be refused.
        volunteer.dtpDateInactive.Value = volunteer.dtpDateActive.Value.AddDays(-1)
        volunteer.BtnSave.PerformClick()
        Assert.Equal("Date inactive cannot be prior to date active", volunteer.lblMessage.Text)
        ' Today passes the check as long as the date active is not later than today.
        volunteer.dtpDateInactive.Value = Today.Date
        volunteer.BtnSave.PerformClick()
        Pump()
        Assert.Equal(False, Scalar("SELECT active FROM volunteers_Table WHERE personID = @p0", id))
        Assert.Equal("Volunteer Modified", OpenForm(Of Frm1Volunteers)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub VolunteerReportRendersItsPages()
        Dim id = AddPerson("Baker", "Ann")
        Query("INSERT INTO volunteers_Table (rescueID, personID, active, dateActive, dateInactive, notes) VALUES (1, @p0, 1, '2024-01-01', '1900-01-01', '')", id)
        CloseAllForms()
        LogInHome().VolunteersToolStripMenuItem.PerformClick()
        Dim report = OpenForm(Of Frm1VolunteerReport)()
        Assert.NotNull(report)
        Assert.Equal(1, RenderPages(report.dlgPrintPreview.Document))
        ' Rendering must not have shown any message containing "Error occurred".
        Assert.False(MessageShown("Error occurred"))
    End Sub

    <Fact>
    Public Sub MailListPutsAPersonOnTheListAndExportsIt()
        Dim ann = AddPerson("Baker", "Ann", "ann@example.org")
        Dim bob = AddPerson("Cole", "Bob")
        ' Both are taken off the mail list, so "not on mail list" finds exactly these two.
        Query("UPDATE people_Table SET mailList = 0 WHERE ID IN (@p0, @p1)", ann, bob)
        CloseAllForms()
        Dim home = LogInHome()
        home.BtnMailLists.PerformClick()
        Dim mailQuery = OpenForm(Of Frm1MailListQuery)()
        mailQuery.chkboxAddedToDatabase.Checked = True
        ' The added-to-database filter with 0 years is refused before any list opens.
        mailQuery.numupdwnAddedToDatabase.Value = 0
        Press(mailQuery.lblGo)
        Assert.Equal("You must indicate the number of years", mailQuery.lblMessage.Text)
        mailQuery.chkboxAddedToDatabase.Checked = False
        mailQuery.rbNotOnMailList.Checked = True
        Press(mailQuery.lblGo)
        Dim mailLists = OpenForm(Of Frm1MailLists)()
        Assert.Equal(2, mailLists.DgvPeople.Rows.Count)
        SelectRow(mailLists.DgvPeople, "lastName", "Baker")
        ' Cole is selected in addition to Baker, so one press of the mail-list button acts on both
        ' rows; the count of 2 below confirms it.
        mailLists.DgvPeople.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("lastName").Value) = "Cole").Selected = True
        mailLists.BtnMailList.PerformClick()
        Assert.Equal("PCO(s) added to mail list", mailLists.lblMessage.Text)
        ' No one is left off the list, so the refreshed grid is empty.
        Assert.Equal(0, mailLists.DgvPeople.Rows.Count)
        Assert.Equal("0 PCOs meet the selected criteria", mailLists.lblCount.Text)
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(*) FROM people_Table WHERE mailList = 1 AND ID IN (@p0, @p1)", ann, bob)))

        CloseAllForms()
        LogInHome().BtnMailLists.PerformClick()
        mailQuery = OpenForm(Of Frm1MailListQuery)()
        ' "All good email" lists only Ann here, since Bob was added with no email.
        mailQuery.rbAllGoodEmail.Checked = True
        Press(mailQuery.lblGo)
        mailLists = OpenForm(Of Frm1MailLists)()
        Assert.Equal(1, mailLists.DgvPeople.Rows.Count)
        mailLists.TxtboxLastName.Text = "Zz"
        ' Typing and then clearing the last-name filter must bring back the query's rows, not
        ' every PCO.
        mailLists.TxtboxLastName.Text = ""
        Assert.Equal(1, mailLists.DgvPeople.Rows.Count)
        mailLists.BtnExportToExcel.PerformClick()
        Pump()
        Dim lines = File.ReadAllLines("d:\mail-Excel.xls")
        ' The file holds one header line and one line for Ann.
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("ID" & vbTab & "DateEntered" & vbTab & "LastName" & vbTab, lines(0))
        Assert.Contains("ann@example.org", lines(1))
        ' Fields are tab-separated, and field 2 is LastName, going by the header order ID,
        ' DateEntered, LastName.
        Assert.Equal("Baker", lines(1).Split(CChar(vbTab))(2))
        Assert.Equal("Excel import completed to d:\mail-Excel.xls folder.", OpenForm(Of Frm1MailLists)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub MailListEditReturnsToTheListAndTheExportKeepsItsFilters()
        AddPerson("Baker", "Ann", "ann@example.org")
        AddPerson("Cole", "Bob", "bob@example.org")
        ' Cole's dateEntered is pushed far into the past so the one-year filter below leaves only
        ' Baker.
        Query("UPDATE people_Table SET dateEntered = '2000-01-01' WHERE lastName = 'Cole'")
        CloseAllForms()
        LogInHome().BtnMailLists.PerformClick()
        Dim mailQuery = OpenForm(Of Frm1MailListQuery)()
        mailQuery.rbAllGoodEmail.Checked = True
        mailQuery.chkboxAddedToDatabase.Checked = True
        mailQuery.numupdwnAddedToDatabase.Value = 1
        Press(mailQuery.lblGo)
        Dim mailLists = OpenForm(Of Frm1MailLists)()
        Assert.Equal(1, mailLists.DgvPeople.Rows.Count)
        mailLists.DgvPeople.Rows(0).Selected = True
        Press(mailLists.BtnEdit)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxPhone.Text = "555-0101"
        person.BtnSave.PerformClick()
        Pump()
        mailLists = OpenForm(Of Frm1MailLists)()
        Assert.Equal("Baker, Ann modified", mailLists.lblMessage.Text)
        ' After the edit, the grid is reloaded and shows the new phone while still holding only
        ' the filtered row.
        Assert.Equal("555-0101", mailLists.DgvPeople.Rows(0).Cells("phone").Value)

        mailLists.BtnExportToExcel.PerformClick()
        Pump()
        Dim lines = File.ReadAllLines("d:\mail-Excel.xls")
        ' The export still has a single data row, so returning from the edit kept the query's
        ' filters.
        Assert.Equal(2, lines.Length)
        Assert.Equal("Baker", lines(1).Split(CChar(vbTab))(2))
    End Sub

    <Fact>
    Public Sub DeletingAPersonWithRecordsMovesThemToAnother()
        Dim ann = AddPerson("Baker", "Ann")
        Dim bob = AddPerson("Cole", "Bob")
        ' Ann has a donation and a volunteer row, so deleting her goes through Frm1DeletePerson.
        Query("INSERT INTO donations_Table (rescueID, personID, donationDate, amount, thankYou) VALUES (1, @p0, '2024-05-01', 10, 0)", ann)
        Query("INSERT INTO volunteers_Table (rescueID, personID, active, dateActive, dateInactive, notes) VALUES (1, @p0, 1, '2024-01-01', '1900-01-01', '')", ann)
        CloseAllForms()
        LogInHome().BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", ann)
        Press(people.BtnDelete)
        Dim deletePerson = OpenForm(Of Frm1DeletePerson)()
        Assert.Contains("Donations: 1", deletePerson.lblRecords.Text)
        deletePerson.BtnDelete.PerformClick()
        ' Deleting without choosing the PCO to receive the records is refused.
        Assert.Equal("Please select the PCO to receive the records", deletePerson.lblMessage.Text)
        ' The receiving grid lists only Bob, without Ann herself.
        Assert.Equal(1, deletePerson.DgvPeople.Rows.Count)
        deletePerson.DgvPeople.Rows(0).Selected = True
        deletePerson.BtnDelete.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM people_Table WHERE ID = @p0", ann)))
        ' Each table holds one row, so the query needs no WHERE clause; both rows now point to
        ' Bob.
        Assert.Equal(bob, CLng(Scalar("SELECT personID FROM donations_Table")))
        Assert.Equal(bob, CLng(Scalar("SELECT personID FROM volunteers_Table")))
        ' This message names people as "First Last", unlike the "Last, First" form used elsewhere.
        Assert.Equal("Ann Baker Deleted; records moved to Bob Cole", OpenForm(Of Frm1People)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub DeletingAPersonWithoutRecordsAsksAndDeletes()
        Dim ann = AddPerson("Baker", "Ann")
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", ann)
        ' With no related records, Delete asks for confirmation instead of opening
        ' Frm1DeletePerson, and the row is gone afterward.
        Press(people.BtnDelete)
        Assert.True(MessageShown("Confirm Deletion of"))
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM people_Table WHERE ID = @p0", ann)))
        Assert.Equal("Ann Baker Deleted", OpenForm(Of Frm1People)().lblMessage.Text)
    End Sub

End Class
