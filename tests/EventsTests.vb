
''' <summary>
''' Events: events and their sponsorship levels, the people connected to an event as donor,
''' attendee or other contributor, finding them in the search and the query, and the auction and
''' raffle items - opened from Home and Frm1People as the program does.
''' </summary>
Public Class EventsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every Fact, so each test starts from
    ''' FreshDatabase; the later asserts that whole tables are empty rely on nothing being left over
    ''' from other tests.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>No screen on the way may have failed (its "Error occurred ..." message box).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after every test, so each test also fails if any recorded message
        ' box text contains "Error". The match is case-sensitive and may occur anywhere in the
        ' text.
        Assert.DoesNotContain(MessagesShown, Function(m) m.Contains("Error"))
    End Sub

    ''' <summary>
    ''' Inserts a person with only the two names set and fails the test if the insert reports False.
    ''' The new row is taken to be the one with the highest ID, so this holds only while IDs keep
    ''' rising.
    ''' </summary>
    Private Shared Function NewPerson(lastName As String, firstName As String) As Integer
        Assert.True(peopleDB.InsertPerson(New cPeople With {.lastName = lastName, .firstName = firstName}))
        Return CInt(Scalar("SELECT MAX(ID) FROM people_Table"))
    End Function

    ''' <summary>
    ''' Every seeded event gets the same date and the location "City Park". The edit test checks
    ''' that this location is loaded into the detail form.
    ''' </summary>
    Private Shared Function NewEvent(name As String) As Integer
        Assert.True(eventsDB.InsertEvent(New cEvent With {.eventName = name, .eventDate = New Date(2025, 6, 1), .location = "City Park"}))
        Return CInt(Scalar("SELECT MAX(ID) FROM events_Table"))
    End Function

    ''' <summary>
    ''' Writes an eventsPersonnel_Table row directly, bypassing the screens, and returns its ID.
    ''' Tests pass that ID as donationRecordID to link an attendee to the donation that sponsors
    ''' them. Every row gets the notes "seed", which the query test looks for in the grid's last
    ''' column.
    ''' </summary>
    Private Shared Function Connect(eventID As Integer, personID As Integer, role As String, Optional donationType As String = "",
                                    Optional level As String = "", Optional item As String = "", Optional amount As Decimal = 0,
                                    Optional sponsor As Integer = 0, Optional donationRecordID As Integer = 0) As Integer
        Assert.True(eventsDB.InsertEventPersonnel(New cEventPersonnel With {.eventID = eventID, .personID = personID, .role = role,
            .donationType = donationType, .sponsorshipLevel = level, .auctionRaffleItem = item, .amount = amount,
            .sponsor = sponsor, .donationRecordID = donationRecordID, .notes = "seed"}))
        Return CInt(Scalar("SELECT MAX(ID) FROM eventsPersonnel_Table"))
    End Function

    ''' <summary>
    ''' Takes the same route as a user: the Home button opens the events list, and the named event's
    ''' row is selected so that the list's buttons act on it.
    ''' </summary>
    Private Shared Function OpenEvents(home As Frm1Home, eventName As String) As Frm1Events
        home.BtnEvents.PerformClick()
        Dim events = OpenForm(Of Frm1Events)()
        SelectRow(events.dgvEvents, "eventName", eventName)
        Return events
    End Function

    <Fact>
    Public Sub EventIsAddedFromHomeWithASponsorshipLevel()
        Dim home = LogInHome()
        home.BtnEvents.PerformClick()
        OpenForm(Of Frm1Events)().BtnAddNew.PerformClick()
        Dim detail = OpenForm(Of Frm1Event)()
        detail.TxtboxEventName.Text = "Spring Gala"
        detail.dtpEventDate.Value = New Date(2025, 4, 12)
        detail.TxtboxLocation.Text = "Town Hall"
        detail.BtnSave.PerformClick()

        ' After a save, the detail form hands control back to the events list, which reports the
        ' save.
        Dim events = OpenForm(Of Frm1Events)()
        Assert.Equal("Spring Gala saved", events.lblMessage.Text)
        Dim row = Query("SELECT ID, eventDate, location FROM events_Table WHERE eventName = 'Spring Gala'").Rows(0)
        ' The date is stored as "yyyy-MM-dd" text, so it is compared as a string and not as a
        ' Date.
        Assert.Equal("2025-04-12", row("eventDate"))
        ' The save also makes the new event the current one through g_eventID, which the
        ' sponsorship-level screen then works from.
        Assert.Equal(CLng(row("ID")), g_eventID)

        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        events.BtnSponsorshipLevels.PerformClick()
        Dim levels = OpenForm(Of Frm1EventSponsorshipLevels)()
        Assert.Contains("Spring Gala", levels.lblObjectIdentification.Text)
        levels.TxtboxName.Text = "Gold"
        levels.TxtboxCriteria.Text = "Table of ten"
        levels.BtnAddNew.PerformClick()
        Assert.Equal("Gold saved", levels.lblMessage.Text)
        Assert.Equal(1, levels.dgvLevels.RowCount)
        ' The first level added to an event is stored as level 1 under that event's ID.
        Assert.Equal("Gold", Scalar("SELECT name FROM sponsorshipLevels_Table WHERE eventID = @p0 AND level = 1", row("ID")))
        ' Delete empties the levels. The count checks the whole table, not only this event.
        levels.BtnDelete.PerformClick()
        Assert.Equal("Sponsorship levels deleted", levels.lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM sponsorshipLevels_Table"))
    End Sub

    <Fact>
    Public Sub DonorAttendeeAndOtherContributorAreConnectedToTheEvent()
        Dim home = LogInHome()
        Dim eventID = NewEvent("Spring Gala")
        ' The event's only level is level 1, named Gold. So choosing rb1 on the donation form
        ' stores sponsorshipLevel 'Gold', as the query after the save confirms.
        eventsDB.InsertSponsorshipLevel(New cEventSponsorshipLevel With {.eventID = eventID, .level = 1, .name = "Gold"})
        Dim donor = NewPerson("Donor", "Dana")
        Dim guest = NewPerson("Guest", "Gus")
        Dim vendor = NewPerson("Vendor", "Vic")
        OpenEvents(home, "Spring Gala").BtnPersonnel.PerformClick()

        Dim personnel = OpenForm(Of Frm1EventPersonnel)()
        SelectRow(personnel.DgvPeople, "lastName", "Donor")
        ' Selecting a row in the personnel grid ticks its chk cell.
        Assert.True(CBool(personnel.DgvPeople.SelectedRows(0).Cells("chk").Value))
        ' Choosing an entry in the navigation combo box opens the matching form for the selected
        ' person.
        personnel.CmbboxNav.SelectedItem = "Record Donation*"
        Dim donation = OpenForm(Of Frm1EventDonation)()
        Assert.Equal("Spring Gala", donation.lblEventName.Text)
        donation.rbMoney.Checked = True
        ' The amount is typed with a dollar sign. The stored amount is 500, which the lookup by
        ' amount = 500 below relies on.
        donation.TxtboxAmount.Text = "$500"
        donation.rb1.Checked = True
        ' After Clear, a level can be chosen again.
        donation.rbClear.Checked = True
        Assert.False(donation.rb1.Checked)
        donation.rb1.Checked = True
        Assert.True(donation.rb1.Checked)
        donation.numupdNoOfSponsorships.Value = 2
        donation.BtnSave.PerformClick()
        ' Saving returns to the personnel list, whose message names the person's last name and the
        ' role.
        personnel = OpenForm(Of Frm1EventPersonnel)()
        Assert.Equal("Donor donation saved", personnel.lblMessage.Text)
        ' The donation's record ID is kept so the attendee added next can be checked as linked to
        ' it.
        Dim donationID = CInt(Scalar("SELECT ID FROM eventsPersonnel_Table WHERE eventID = @p0 AND personID = @p1 AND role = 'Donor' AND sponsorshipLevel = 'Gold' AND amount = 500", eventID, donor))

        SelectRow(personnel.DgvPeople, "lastName", "Guest")
        personnel.CmbboxNav.SelectedItem = "Make Attendee/Participant*"
        Dim attendee = OpenForm(Of Frm1EventAttendee)()
        ' Sponsor entries read "last, first - level". Item 1 is the Dana Donor Gold donation
        ' recorded above.
        Assert.Equal("Donor, Dana - Gold", attendee.cmbboxSponsor.Items(1))
        attendee.cmbboxSponsor.SelectedIndex = 1
        attendee.numupdSpaces.Value = 2
        attendee.BtnSave.PerformClick()
        personnel = OpenForm(Of Frm1EventPersonnel)()
        Assert.Equal("Guest as Attendee saved", personnel.lblMessage.Text)
        ' The attendee row stores the sponsor's person ID, the sponsoring donation's record ID and
        ' the number of spaces, here 2.
        Dim row = Query("SELECT sponsor, donationRecordID, spacesEncumbered FROM eventsPersonnel_Table WHERE personID = @p0 AND role = 'Attendee'", guest).Rows(0)
        Assert.Equal(CLng(donor), row("sponsor"))
        Assert.Equal(CLng(donationID), row("donationRecordID"))
        Assert.Equal(2L, row("spacesEncumbered"))

        SelectRow(personnel.DgvPeople, "lastName", "Vendor")
        personnel.CmbboxNav.SelectedItem = "Other Contributor*"
        Dim other = OpenForm(Of Frm1EventOther)()
        ' The radio button chosen becomes the stored role. The message reads "<last name> as
        ' <role> saved", so "Vendor as Vendor saved" here.
        other.rbVendor.Checked = True
        other.TxtboxAmount.Text = "50"
        other.TxtboxNotes.Text = "Coffee stand"
        other.BtnSave.PerformClick()
        Assert.Equal("Vendor as Vendor saved", OpenForm(Of Frm1EventPersonnel)().lblMessage.Text)
        Assert.Equal("Coffee stand", Scalar("SELECT notes FROM eventsPersonnel_Table WHERE eventID = @p0 AND personID = @p1 AND role = 'Vendor'", eventID, vendor))
    End Sub

    <Fact>
    Public Sub SearchFindsEventPersonnelAndOpensOneForTheRightEvent()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        NewEvent("Fall Fair")
        Dim donor = NewPerson("Donor", "Dana")
        Dim guest = NewPerson("Guest", "Gus")
        ' Only Spring Gala gets people. Fall Fair stays empty, so a search row has to carry its
        ' own event.
        Connect(gala, donor, "Donor", "Money", "Gold", amount:=500)
        Connect(gala, guest, "Attendee")
        ' Another event was worked on last, so its globals are the current ones.
        OpenEvents(home, "Fall Fair").BtnSponsorshipLevels.PerformClick()
        OpenForm(Of Frm1EventSponsorshipLevels)().BtnClose.PerformClick()

        home.EventPersonnelToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1EventPersonnelSearch)()
        ' Unfiltered, the search lists personnel from all events: the donor and the guest.
        Assert.Equal(2, search.DgvPeople.RowCount)
        ' Typing in the last-name box filters the grid at once. "Don" leaves only Donor.
        search.TxtboxLastName.Text = "Don"
        Assert.Equal(1, search.DgvPeople.RowCount)
        search.DgvPeople.Rows(0).Selected = True
        ClickOn(search.BtnEdit)

        Dim donation = OpenForm(Of Frm1EventDonation)()
        ' The donation opens under Spring Gala even though Fall Fair was current. The event comes
        ' from the chosen search row and not from the globals.
        Assert.Equal("Spring Gala", donation.lblEventName.Text)
        ' Trim allows for spaces around the amount as it is shown.
        Assert.Equal("500", donation.TxtboxAmount.Text.Trim)
        donation.TxtboxAmount.Text = "650"
        donation.BtnSave.PerformClick()
        search = OpenForm(Of Frm1EventPersonnelSearch)()
        Assert.Equal("Donor donation modified", search.lblMessage.Text)
        ' When the search comes back it keeps the filter text that was typed before the edit.
        Assert.Equal("Don", search.TxtboxLastName.Text)
        Assert.Equal(650D, Scalar("SELECT amount FROM eventsPersonnel_Table WHERE personID = @p0", donor))
    End Sub

    <Fact>
    Public Sub QueryListsAnEventsPeopleByRoleWithTotalsAndOpensOne()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        NewEvent("Fall Fair")
        Dim donor = NewPerson("Donor", "Dana")
        Dim guest = NewPerson("Guest", "Gus")
        Dim donation = Connect(gala, donor, "Donor", "Money", "Gold", amount:=500)
        ' Inserted directly because Connect has no parameter for spacesEncumbered.
        Assert.True(eventsDB.InsertEventPersonnel(New cEventPersonnel With {.eventID = gala, .personID = guest, .role = "Attendee",
            .spacesEncumbered = 2, .sponsor = donor, .donationRecordID = donation}))

        ' The second Event Personnel menu item opens the query screen; the first one opens the
        ' search.
        home.EventPersonnelToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1EventQuery)()
        query.lstboxEvents.SelectedItem = "Spring Gala"
        query.rbDonors.Checked = True
        ClickOn(query.lblGo)
        Assert.Equal(1, query.DgvPeople.RowCount)
        ' With Donors chosen, the first totals label counts the donors.
        Assert.Equal("1 event donors", query.lblTotals1.Text)
        query.rbAttendees.Checked = True
        ClickOn(query.lblGo)
        Assert.Equal(1, query.DgvPeople.RowCount)
        ' With Attendees chosen, the same label shows the total of spacesEncumbered, 2 here.
        Assert.Equal("2 spaces encumbered", query.lblTotals1.Text)

        query.DgvPeople.Rows(0).Selected = True
        ClickOn(query.BtnEdit)
        Dim attendee = OpenForm(Of Frm1EventAttendee)()
        ' The edit form reselects the sponsor from the stored sponsor and donation record.
        Assert.Equal("Donor, Dana - Gold", attendee.cmbboxSponsor.SelectedItem)
        Assert.Equal(2D, attendee.numupdSpaces.Value)
        attendee.numupdSpaces.Value = 3
        attendee.BtnSave.PerformClick()
        query = OpenForm(Of Frm1EventQuery)()
        Assert.Equal("Guest as Attendee modified", query.lblMessage.Text)
        ' After saving, the query screen reopens with the same role chosen and the same row
        ' selected.
        Assert.True(query.rbAttendees.Checked)
        ' Column 5 of row 0 holds the spaces, now 3 after the edit.
        Assert.Equal(3, query.DgvPeople(5, 0).Value)
        Assert.True(query.DgvPeople.Rows(0).Selected)
        ' VB is case-insensitive, so the local variable query hides the Query helper. The helper
        ' is reached through TestSupport instead.
        Dim row = TestSupport.Query("SELECT role, spacesEncumbered, sponsor, donationRecordID FROM eventsPersonnel_Table WHERE personID = @p0", guest).Rows(0)
        ' Every value is converted to a string so that the text role and the numeric columns can
        ' be compared as one array.
        Assert.Equal({"Attendee", "3", CStr(donor), CStr(donation)}, row.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub DeletedDonationReleasesTheAttendeeItSponsored()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        Dim donor = NewPerson("Donor", "Dana")
        Dim guest = NewPerson("Guest", "Gus")
        Dim donation = Connect(gala, donor, "Donor", "Money", "Gold", amount:=500)
        ' The attendee is sponsored by the donation: sponsor is the donor's person ID and
        ' donationRecordID is the donation row.
        Dim attendance = Connect(gala, guest, "Attendee", sponsor:=donor, donationRecordID:=donation)
        home.EventPersonnelToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1EventPersonnelSearch)()
        ' The role filter leaves the donor's row as the first row, which is then opened.
        search.TxtboxRole.Text = "Donor"
        search.DgvPeople.Rows(0).Selected = True
        ClickOn(search.BtnEdit)

        OpenForm(Of Frm1EventDonation)().BtnDelete.PerformClick()
        ' Deleting asks for confirmation first.
        Assert.True(MessageShown("Confirm Deletion of this donation"))
        Assert.Equal("Donor donation deleted", OpenForm(Of Frm1EventPersonnelSearch)().lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM eventsPersonnel_Table WHERE ID = @p0", donation))
        ' The attendee row stays. Its two links add up to 0, so with non-negative values both were
        ' reset to 0 and not left pointing at the deleted donation, and neither is NULL.
        Assert.Equal(0L, Scalar("SELECT sponsor + donationRecordID FROM eventsPersonnel_Table WHERE ID = @p0", attendance))
    End Sub

    <Fact>
    Public Sub AuctionItemIsRegroupedMovedToTheRaffleAndDeletedThere()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        Dim donor = NewPerson("Donor", "Dana")
        ' An auction item is a Donor row with donationType "Auction Item" and the item text in
        ' auctionRaffleItem.
        Dim item = Connect(gala, donor, "Donor", "Auction Item", item:="Quilt", amount:=80)
        OpenEvents(home, "Spring Gala").BtnAuctionItems.PerformClick()

        Dim auction = OpenForm(Of Frm1AuctionItems)()
        Assert.Equal(1, auction.dgvItems.RowCount)
        auction.dgvItems.Rows(0).Selected = True
        ' The selected items move to the group number set in the up-down control, 3 here.
        auction.numupdwnNewGrp.Value = 3
        auction.BtnGo.PerformClick()
        Assert.Equal("Auction group(s) modified", auction.lblMessage.Text)
        Assert.Equal(3L, Scalar("SELECT auctionRaffleGroup FROM eventsPersonnel_Table WHERE ID = @p0", item))
        auction.dgvItems.Rows(0).Selected = True
        ' Switching changes the row's donationType to "Raffle Item", so it drops out of the
        ' auction list.
        auction.BtnSwitchRaffle.PerformClick()
        Assert.Equal("Item(s) are now raffle items", auction.lblMessage.Text)
        Assert.Equal("Raffle Item", Scalar("SELECT donationType FROM eventsPersonnel_Table WHERE ID = @p0", item))
        Assert.Equal(0, auction.dgvItems.RowCount)

        ' The events list is still open behind the auction form and is used to reach the raffle
        ' items.
        Dim events = OpenForm(Of Frm1Events)()
        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        events.BtnRaffleItems.PerformClick()
        Dim raffle = OpenForm(Of Frm1RaffleItems)()
        Assert.Equal("Quilt", raffle.dgvItems.Rows(0).Cells("auctionRaffleItem").Value)
        raffle.dgvItems.Rows(0).Selected = True
        ' The preset answer Yes accepts the confirmation that the delete asks for.
        MessageBoxAnswer = DialogResult.Yes
        ClickOn(raffle.BtnDelete)
        ' Deleting a raffle item removes the whole donation row, not only the item text.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM eventsPersonnel_Table"))
        ' The list comes back with the message of the delete.
        raffle = OpenForm(Of Frm1RaffleItems)()
        ' The raffle form handed back is still usable, not a disposed instance.
        Assert.False(raffle.IsDisposed)
        Assert.Equal("Donation of raffle item deleted", raffle.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub QueryShowsTheWinnersAndVolunteersAgainAfterAnEdit()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        Dim pat = NewPerson("Winner", "Pat")
        home.EventPersonnelToolStripMenuItem1.PerformClick()
        ' The roles line up by index with the radio buttons returned by roleButtons.
        Dim roles = {"Auction Winner", "Prize Winner", "Event Volunteer", "Other"}
        Dim roleButtons = Function(q As Frm1EventQuery) {q.rbAuctionWinners, q.rbPrizeWinners, q.rbVolunteers, q.rbOther}
        For i = 0 To 3
            ' Each pass adds one more row for Pat with the next role. Each role button should then
            ' show only that role's row, as the row-count check after the edit confirms.
            Connect(gala, pat, roles(i), amount:=40)
            Dim query = OpenForm(Of Frm1EventQuery)()
            roleButtons(query)(i).Checked = True
            ClickOn(query.lblGo)
            ' The last grid column holds the notes, which Connect always sets to "seed".
            Assert.Equal("seed", query.DgvPeople(query.DgvPeople.ColumnCount - 1, 0).Value)
            query.DgvPeople.Rows(0).Selected = True
            ClickOn(query.BtnEdit)
            ' Saving the Other Contributor form unchanged still counts as a modification and
            ' returns to the query.
            OpenForm(Of Frm1EventOther)().BtnSave.PerformClick()
            query = OpenForm(Of Frm1EventQuery)()
            ' The role given as the assert message names the failing pass.
            Assert.True(roleButtons(query)(i).Checked, roles(i))
            Assert.Equal(1, query.DgvPeople.RowCount)
            ' The message text is checked for the first three roles only. The Other pass is
            ' checked by its button and row count.
            If i < 3 Then Assert.Equal("Pat as " & roles(i) & " modified", query.lblMessage.Text)
        Next
    End Sub

    <Fact>
    Public Sub OtherContributorEditSavesTheChangedRole()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        Dim vendor = NewPerson("Vendor", "Vic")
        Dim record = Connect(gala, vendor, "Vendor", amount:=50)
        home.EventPersonnelToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1EventQuery)()
        query.rbVendors.Checked = True
        ClickOn(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        ClickOn(query.BtnEdit)

        Dim other = OpenForm(Of Frm1EventOther)()
        Assert.True(other.rbVendor.Checked)
        ' The edit changes the role of the existing record. Below, the same ID now holds
        ' "Supplier".
        other.rbSupplier.Checked = True
        other.TxtboxAmount.Text = "50"
        other.BtnSave.PerformClick()
        Assert.Contains("as Supplier modified", OpenForm(Of Frm1EventQuery)().lblMessage.Text)
        Assert.Equal("Supplier", Scalar("SELECT role FROM eventsPersonnel_Table WHERE ID = @p0", record))
    End Sub

    <Fact>
    Public Sub EventPersonnelDeletesAPcoAndHisPhotoAttachment()
        Dim home = LogInHome()
        NewEvent("Spring Gala")
        Dim gone = NewPerson("Gone", "Gary")
        ' Attaches a photo artifact, with a three-byte thumbnail, to the person.
        Query("INSERT INTO artifacts_Table (rescueID, artifactEntity, personID, animalID, eventID, resqID, artifactType, title, imageThumbnail) VALUES (1, 'Person', @p0, 0, 0, 0, 'Photo', 'face', @p1)", gone, New Byte() {1, 2, 3})
        OpenEvents(home, "Spring Gala").BtnPersonnel.PerformClick()

        Dim personnel = OpenForm(Of Frm1EventPersonnel)()
        SelectRow(personnel.DgvPeople, "lastName", "Gone")
        ' Delete on the personnel screen removes the person from people_Table together with that
        ' person's artifacts, after a confirmation.
        ClickOn(personnel.BtnDelete)
        Assert.True(MessageShown("Confirm Deletion of"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM people_Table WHERE ID = @p0", gone))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM artifacts_Table"))
        ' The deletion is reported on the events list as "<first> <last> Deleted".
        Assert.Equal("Gary Gone Deleted", OpenForm(Of Frm1Events)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PcoIsConnectedToAnEventFromPeople()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        Dim vendor = NewPerson("Vendor", "Vic")
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        ' Frm1People's own load (People area) is not checked here.
        MessagesShown.Clear()
        SelectRow(people.DgvPeople, "lastName", "Vendor")
        ' From the people list, this entry opens the event-connection form for the selected
        ' person.
        people.CmbboxNav.SelectedItem = "Connect to Event*"

        Dim connection = OpenForm(Of Frm1EventConnection)()
        Assert.Contains("Vic", connection.lblObjectIdentification.Text)
        connection.CmbboxNav.SelectedItem = "Other Contributor*"
        Dim other = OpenForm(Of Frm1EventOther)()
        ' The only event is Spring Gala, and the Other Contributor form is shown for it.
        Assert.Equal("Spring Gala", other.lblEventName.Text)
        other.rbOther.Checked = True
        other.TxtboxNotes.Text = "Lent tables"
        other.BtnSave.PerformClick()
        ' After the save, the connection form is shown again with the save message.
        Assert.Equal("Vendor as Other saved", OpenForm(Of Frm1EventConnection)().lblMessage.Text)
        Assert.Equal("Lent tables", Scalar("SELECT notes FROM eventsPersonnel_Table WHERE eventID = @p0 AND personID = @p1 AND role = 'Other'", gala, vendor))
    End Sub

    <Fact>
    Public Sub EventIsEditedThenDeletedWithItsPersonnelLevelsAndAttachments()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        eventsDB.InsertSponsorshipLevel(New cEventSponsorshipLevel With {.eventID = gala, .level = 1, .name = "Gold"})
        ' The event gets a level, a personnel row and an event artifact, so the delete below has
        ' something to remove in every linked table.
        Connect(gala, NewPerson("Donor", "Dana"), "Donor", "Money", amount:=5)
        Query("INSERT INTO artifacts_Table (rescueID, artifactEntity, personID, animalID, eventID, resqID, artifactType, title) VALUES (1, 'Event', 0, 0, @p0, 0, 'Textual', 'plan')", gala)

        OpenEvents(home, "Spring Gala").BtnEdit.PerformClick()
        Dim detail = OpenForm(Of Frm1Event)()
        Assert.Equal("City Park", detail.TxtboxLocation.Text)
        detail.TxtboxEventName.Text = "Summer Gala"
        detail.BtnSave.PerformClick()
        Assert.Equal("Summer Gala modified", OpenForm(Of Frm1Events)().lblMessage.Text)
        ' The rename is saved on the same event ID.
        Assert.Equal("Summer Gala", Scalar("SELECT eventName FROM events_Table WHERE ID = @p0", gala))

        ' The event is selected again under its new name before it is opened for deletion.
        OpenEvents(home, "Summer Gala").BtnEdit.PerformClick()
        OpenForm(Of Frm1Event)().BtnDelete.PerformClick()
        Assert.Equal("Summer Gala Deleted", OpenForm(Of Frm1Events)().lblMessage.Text)
        ' Deleting the event leaves all four tables empty: the event plus its personnel, levels
        ' and attachments.
        For Each table In {"events_Table", "eventsPersonnel_Table", "sponsorshipLevels_Table", "artifacts_Table"}
            Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM " & table))
        Next
    End Sub

    <Fact>
    Public Sub EventSavesShowTheMessagesTheyCheckFor()
        Dim home = LogInHome()
        NewEvent("Spring Gala")
        NewPerson("Donor", "Dana")
        Dim events = OpenEvents(home, "Spring Gala")
        events.BtnAddNew.PerformClick()
        Dim detail = OpenForm(Of Frm1Event)()
        ' Saving with an empty name is refused, and the form stays open showing why.
        detail.BtnSave.PerformClick()
        Assert.Equal("Event Name is required", detail.lblMessage.Text)
        detail.Close()

        ' The event row is selected again before its buttons are used.
        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        events.BtnSponsorshipLevels.PerformClick()
        Dim levels = OpenForm(Of Frm1EventSponsorshipLevels)()
        levels.BtnAddNew.PerformClick()
        Assert.Equal("Sponsorship level name is required", levels.lblMessage.Text)

        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        events.BtnPersonnel.PerformClick()
        Dim personnel = OpenForm(Of Frm1EventPersonnel)()
        SelectRow(personnel.DgvPeople, "lastName", "Donor")
        personnel.CmbboxNav.SelectedItem = "Record Donation*"
        Dim donation = OpenForm(Of Frm1EventDonation)()
        ' An auction-item donation needs the item text, so an amount alone is refused.
        donation.rbAuctionItem.Checked = True
        donation.TxtboxAmount.Text = "10"
        donation.BtnSave.PerformClick()
        Assert.Equal("You must enter the auction item(s)", donation.lblMessage.Text)
        donation.Close()

        personnel.CmbboxNav.SelectedItem = "Make Attendee/Participant*"
        Dim attendee = OpenForm(Of Frm1EventAttendee)()
        ' Non-numeric amount text is refused before anything is saved.
        attendee.TxtboxAmount.Text = "ten"
        attendee.BtnSave.PerformClick()
        Assert.Equal("Amount is not numeric", attendee.lblMessage.Text)
        attendee.Close()

        personnel.CmbboxNav.SelectedItem = "Other Contributor*"
        Dim other = OpenForm(Of Frm1EventOther)()
        other.rbVendor.Checked = True
        ' A Vendor needs notes.
        other.BtnSave.PerformClick()
        Assert.Equal("Notes are required", other.lblMessage.Text)

        ' None of the refused saves wrote anything. Only the seeded event exists.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM events_Table"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM sponsorshipLevels_Table"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM eventsPersonnel_Table"))
    End Sub

    <Fact>
    Public Sub ActionsOnAWrongSelectionAreRefused()
        Dim home = LogInHome()
        Dim gala = NewEvent("Spring Gala")
        NewEvent("Fall Fair")
        Connect(gala, NewPerson("Donor", "Dana"), "Donor", "Auction Item", item:="Quilt")
        Connect(gala, NewPerson("Guest", "Gus"), "Donor", "Auction Item", item:="Vase")

        Dim events = OpenEvents(home, "Spring Gala")
        events.BtnPersonnel.PerformClick()
        Dim personnel = OpenForm(Of Frm1EventPersonnel)()
        ' With no person selected, the navigation choice is refused with a message.
        personnel.DgvPeople.ClearSelection()
        personnel.CmbboxNav.SelectedItem = "Record Donation*"
        Assert.Equal("Please select a PCO", personnel.lblMessage.Text)

        SelectRow(events.dgvEvents, "eventName", "Spring Gala")
        events.BtnAuctionItems.PerformClick()
        Dim auction = OpenForm(Of Frm1AuctionItems)()
        ' Two rows are selected, and Edit accepts exactly one.
        auction.dgvItems.Rows(0).Selected = True
        auction.dgvItems.Rows(1).Selected = True
        ClickOn(auction.BtnEdit)
        Assert.Equal("Please select only one item", auction.lblMessage.Text)
        ' With no event selected, the raffle button is refused.
        events.dgvEvents.ClearSelection()
        events.BtnRaffleItems.PerformClick()
        Assert.Equal("Please select an event", events.lblMessage.Text)

        home.EventPersonnelToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1EventPersonnelSearch)()
        search.DgvPeople.ClearSelection()
        ClickOn(search.BtnEdit)
        Assert.Equal("You must select a person", search.lblMessage.Text)

        ' As at the program's start: no role chosen by an earlier query.
        g_radioButtonSelected = String.Empty
        ' The query screen's stored state is cleared as well, so no role is chosen when it opens.
        cEventQueryScreenVariables.active = False
        cEventQueryScreenVariables.typeOfPersonnel = String.Empty
        home.EventPersonnelToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1EventQuery)()
        query.lstboxEvents.SelectedItem = "Spring Gala"
        ' An event alone is not enough for Go; a role must also be chosen.
        ClickOn(query.lblGo)
        Assert.Equal("Please select an event role", query.lblMessage.Text)

        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        ' Messages from Frm1People's own load are dropped here, so the checks cover only the event
        ' screens.
        MessagesShown.Clear()
        SelectRow(people.DgvPeople, "lastName", "Guest")
        people.CmbboxNav.SelectedItem = "Connect to Event*"
        Dim connection = OpenForm(Of Frm1EventConnection)()
        connection.CmbboxNav.SelectedItem = "Record Donation*"
        Assert.Equal("You must select an event", connection.lblMessage.Text)
        ' Without an event chosen, the donation form is never opened.
        Assert.Null(OpenForm(Of Frm1EventDonation)())
    End Sub

End Class
