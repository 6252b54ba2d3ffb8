
''' <summary>
''' Groups: groups are listed, added, edited, deleted and deactivated from Frm1Groups (Home's Groups
''' button); members are added, edited, made former and shown in their history from
''' Frm1GroupMembers; active memberships are found in Frm1GroupMembersSearch.
''' </summary>
Public Class GroupsTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from FreshDatabase.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>No screen of a job may report a failure.</summary>
    Private Shared Sub AssertNoErrorShown()
        ' Checks every message recorded during the test, so an error box from any screen in the
        ' flow fails it, not only one shown by the last step.
        Assert.DoesNotContain(MessagesShown, Function(m) m.Contains("Error"))
    End Sub

    ''' <summary>
    ''' Inserts through peopleDB and skips the person screen. The new person is taken to be the row
    ''' with the highest people_Table ID, and it is returned as a String for use with SelectRow and
    ''' as a query parameter.
    ''' </summary>
    Private Shared Function NewPerson(lastName As String, firstName As String) As String
        peopleDB.InsertPerson(New cPeople With {.lastName = lastName, .firstName = firstName, .entityType = "Person"})
        Return CStr(Scalar("SELECT MAX(ID) FROM people_Table"))
    End Function

    ''' <summary>Home's Groups button, then Add: returns the groups list showing the new group.</summary>
    Private Shared Function CreateGroup(home As Frm1Home, name As String) As Frm1Groups
        ' Home's Groups button is clicked directly, while buttons on the other forms go through
        ' Press. After the save, Frm1Groups is looked up again, so callers get the list as it
        ' stands after the save, with its message label set.
        home.BtnGroups.PerformClick()
        Dim groups = OpenForm(Of Frm1Groups)()
        Press(groups.BtnAddNew)
        Dim group = OpenForm(Of Frm1Group)()
        group.TxtboxGroupName.Text = name
        group.TxtboxNotes.Text = "Meets monthly"
        Press(group.BtnSave)
        Return OpenForm(Of Frm1Groups)()
    End Function

    ''' <summary>Opens the group's members list from the groups list.</summary>
    Private Shared Function OpenMembers(groups As Frm1Groups, name As String) As Frm1GroupMembers
        ' The group's row must be selected before Members is pressed, because the members screen
        ' opens for whichever group is selected.
        SelectRow(groups.dgvGroups, "groupName", name)
        Press(groups.BtnMembers)
        Return OpenForm(Of Frm1GroupMembers)()
    End Function

    Private Shared Function AddMember(members As Frm1GroupMembers, personID As String, position As String, Optional notes As String = "") As Frm1GroupMembers
        ' The person is chosen by ID in the add screen's people grid. After Save the members list
        ' is looked up again, so its message and rows reflect the new membership.
        Press(members.BtnAddNew)
        Dim add = OpenForm(Of Frm1AddGroupMember)()
        SelectRow(add.DgvPeople, "ID", personID)
        add.TxtboxPositionInGroup.Text = position
        add.TxtboxNotes.Text = notes
        Press(add.BtnSave)
        Return OpenForm(Of Frm1GroupMembers)()
    End Function

    <Fact>
    Public Sub GroupIsCreatedEditedAndDeletedFromTheGroupsList()
        ' Without a date being set, a new group is saved active and dated today. The date is
        ' matched as yyyy-MM-dd text.
        Dim groups = CreateGroup(LogInHome(), "Walkers")
        Assert.Equal("Walkers saved", groups.lblMessage.Text)
        Dim id = Scalar("SELECT ID FROM groups_Table WHERE groupName = 'Walkers' AND active = 1 AND dateActive = @p0", Today.ToString("yyyy-MM-dd"))
        Assert.NotNull(id)
        Assert.Equal(1, groups.dgvGroups.Rows.Count)

        ' The rename is checked against the ID captured above, so the edit is shown to change the
        ' same row and not to add a new one.
        SelectRow(groups.dgvGroups, "groupName", "Walkers")
        Press(groups.BtnEdit)
        Dim group = OpenForm(Of Frm1Group)()
        Assert.Equal("Walkers", group.TxtboxGroupName.Text)
        group.TxtboxGroupName.Text = "Dog Walkers"
        Press(group.BtnSave)
        groups = OpenForm(Of Frm1Groups)()
        Assert.Equal("Dog Walkers modified", groups.lblMessage.Text)
        Assert.Equal("Dog Walkers", Scalar("SELECT groupName FROM groups_Table WHERE ID = @p0", id))

        SelectRow(groups.dgvGroups, "groupName", "Dog Walkers")
        Press(groups.BtnEdit)
        group = OpenForm(Of Frm1Group)()
        ' With no members, the delete asks for confirmation and then removes the group, leaving
        ' groups_Table empty.
        Press(group.BtnDelete)
        Assert.True(MessageShown("Confirm Deletion of"))
        Assert.Equal("Dog Walkers Deleted", OpenForm(Of Frm1Groups)().lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM groups_Table"))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembersAreAddedEditedMadeFormerAndShownInTheirHistory()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim bob = NewPerson("Baker", "Bob")
        ' The members list is opened for the group just created. Its ID is read back by name for
        ' the membership counts below.
        Dim members = OpenMembers(CreateGroup(home, "Walkers"), "Walkers")
        Dim groupID = Scalar("SELECT ID FROM groups_Table WHERE groupName = 'Walkers'")

        ' Adding Ann and then Bob gives two rows in the active members list.
        members = AddMember(members, ann, "Chair")
        Assert.Equal("Group Member Added", members.lblMessage.Text)
        members = AddMember(members, bob, "Member", "Likes cats")
        Assert.Equal(2, members.DgvPeople.Rows.Count)
        SelectRow(members.DgvPeople, "personID", bob)
        ' Bob's row shows its chk cell ticked, and the notes typed on the add screen reach the
        ' notesColumn of the grid.
        Assert.True(CBool(members.DgvPeople.SelectedRows(0).Cells("chk").Value))
        Assert.Equal("Likes cats", members.DgvPeople.SelectedRows(0).Cells("notesColumn").Value)
        ' Each pair holds a person ID and the "Last, First" text that the history screen opened
        ' for that person must start with. Each history screen is closed before the next row is
        ' selected.
        For Each pair In {({ann, "Archer, Ann"}), ({bob, "Baker, Bob"})}
            SelectRow(members.DgvPeople, "personID", pair(0))
            Press(members.BtnHistory)
            Dim pcoHistory = OpenForm(Of Frm1History)()
            Assert.StartsWith(pair(1), pcoHistory.lblObjectIdentification.Text)
            pcoHistory.Close()
        Next
        ' Each addition writes one active Detail row for this group, so two members give a count
        ' of 2.
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM groupMembers_Table WHERE groupID = @p0 AND rectype = 'Detail' AND active = 1", groupID))

        ' Edit Ann's entry: the form shows her position and saves the new one.
        SelectRow(members.DgvPeople, "personID", ann)
        ' Edit opens the selected member's entry filled in with the current position.
        Press(members.BtnEdit)
        Dim entry = OpenForm(Of Frm1GroupMember)()
        Assert.Equal("Chair", entry.TxtboxPositionInGroup.Text)
        entry.TxtboxPositionInGroup.Text = "Treasurer"
        Press(entry.BtnSave)
        members = OpenForm(Of Frm1GroupMembers)()
        Assert.Equal("Group Member Modified", members.lblMessage.Text)
        ' The edit changes Ann's existing Detail row instead of adding a second one, and the new
        ' position is read back from her Master row.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM groupMembers_Table WHERE personID = @p0 AND rectype = 'Detail'", ann))
        Assert.Equal("Treasurer", Scalar("SELECT positionInGroup FROM groupMembers_Table WHERE personID = @p0 AND rectype = 'Master'", ann))

        ' Make Bob a former member.
        SelectRow(members.DgvPeople, "personID", bob)
        ' Bob leaves through the deactivate screen, whose notes are saved with the leaving. The
        ' save asks for confirmation first.
        Press(members.BtnDeactiveGroupMember)
        Dim deactivate = OpenForm(Of Frm1DeactivateGroupMember)()
        deactivate.TxtboxNotes.Text = "Moved away"
        Press(deactivate.BtnSave)
        Assert.True(MessageShown("Deactivate this member?"))
        members = OpenForm(Of Frm1GroupMembers)()
        Assert.Equal("Person is now a former member of this group", members.lblMessage.Text)
        ' Deactivation clears active on Bob's Master row, and the active list then shows only Ann.
        Assert.False(CBool(Scalar("SELECT active FROM groupMembers_Table WHERE personID = @p0 AND rectype = 'Master'", bob)))
        Assert.Equal(1, members.DgvPeople.Rows.Count)

        ' His history, from the former members list, holds the join and the leaving.
        Press(members.BtnStatusChange)
        ' BtnStatusChange switches the list to former members, and lblStatus names which list is
        ' showing.
        Assert.Equal("Former Group Members", members.lblStatus.Text)
        SelectRow(members.DgvPeople, "personID", bob)
        Press(members.BtnGroupMembershipHistory)
        Dim history = OpenForm(Of Frm1GroupMembershipHistory)()
        ' Bob's membership history has two rows: one for joining and one for leaving.
        Assert.Equal(2, history.dgvGroupMemberHistory.Rows.Count)

        ' An entry of the history opens filled in.
        history.dgvGroupMemberHistory.Rows(1).Selected = True
        Press(history.BtnEdit)
        entry = OpenForm(Of Frm1GroupMember)()
        Assert.Equal("Moved away", entry.TxtboxNotes.Text)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub NewPcoMadeFromTheAddMemberScreenIsAddedAndTheMembersListShowsHim()
        ' Add New on the add-member screen opens a new person form, and saving that form leads
        ' back to the add screen.
        Dim members = OpenMembers(CreateGroup(LogInHome(), "Walkers"), "Walkers")
        Press(members.BtnAddNew)
        Press(OpenForm(Of Frm1AddGroupMember)().BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxFirstName.Text = "Ned"
        person.TxtboxLastName.Text = "Newby"
        Press(person.BtnSave)
        Dim add = OpenForm(Of Frm1AddGroupMember)()
        ' The add screen reports the new person's "Last, First" name and lists him, so he can be
        ' picked without reopening it.
        Assert.Equal("Newby, Ned added", add.lblMessage.Text)
        SelectRow(add.DgvPeople, "lastName", "Newby")
        Press(add.BtnSave)
        ' After a successful add, the add screen closes and the members list shows the new member.
        Assert.Null(OpenForm(Of Frm1AddGroupMember)())
        members = OpenForm(Of Frm1GroupMembers)()
        Assert.Equal("Group Member Added", members.lblMessage.Text)
        Assert.Equal(1, members.DgvPeople.Rows.Count)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MemberEditedAfterAnotherLeftKeepsHisJoinDate()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim bob = NewPerson("Baker", "Bob")
        home.BtnGroups.PerformClick()
        Press(OpenForm(Of Frm1Groups)().BtnAddNew)
        Dim group = OpenForm(Of Frm1Group)()
        group.TxtboxGroupName.Text = "Walkers"
        ' Setting the group's active date 30 days back lets both join dates pass the rule that a
        ' join may not come before the group's active date.
        group.dtpDateActive.Value = Today.AddDays(-30)
        Press(group.BtnSave)
        Dim members = OpenMembers(OpenForm(Of Frm1Groups)(), "Walkers")
        ' Each joiner pairs a person ID with a join date, counted in days before today. Ann is
        ' deactivated right after she is added, before Bob joins.
        For Each joiner In {New With {.id = ann, .days = -20}, New With {.id = bob, .days = -5}}
            Press(members.BtnAddNew)
            Dim add = OpenForm(Of Frm1AddGroupMember)()
            SelectRow(add.DgvPeople, "ID", joiner.id)
            add.dtpActionDate.Value = Today.AddDays(joiner.days)
            Press(add.BtnSave)
            members = OpenForm(Of Frm1GroupMembers)()
            If joiner.id = ann Then
                ' Ann leaves before Bob joins.
                SelectRow(members.DgvPeople, "personID", ann)
                Press(members.BtnDeactiveGroupMember)
                Dim deactivate = OpenForm(Of Frm1DeactivateGroupMember)()
                deactivate.dtpDateInactive.Value = Today.AddDays(-10)
                deactivate.TxtboxNotes.Text = "Moved away"
                Press(deactivate.BtnSave)
                members = OpenForm(Of Frm1GroupMembers)()
            End If
        Next

        ' Ann's entry is looked at from the former members, then Bob's is edited.
        Press(members.BtnStatusChange)
        SelectRow(members.DgvPeople, "personID", ann)
        Press(members.BtnEdit)
        OpenForm(Of Frm1GroupMember)().Close()
        Press(members.BtnStatusChange)
        SelectRow(members.DgvPeople, "personID", bob)
        Press(members.BtnEdit)
        Dim entry = OpenForm(Of Frm1GroupMember)()
        ' Bob's form shows his own join date of 5 days ago, and the same date is saved on his
        ' Detail row as yyyy-MM-dd text.
        Assert.Equal(Today.AddDays(-5), entry.dtpActionDate.Value.Date)
        entry.TxtboxPositionInGroup.Text = "Walker"
        Press(entry.BtnSave)
        Assert.Equal(Today.AddDays(-5).ToString("yyyy-MM-dd"), Scalar("SELECT actionDate FROM groupMembers_Table WHERE personID = @p0 AND rectype = 'Detail'", bob))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub ActiveMemberIsFoundInTheGroupMembersSearch()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim bob = NewPerson("Baker", "Bob")
        Dim members = OpenMembers(CreateGroup(home, "Walkers"), "Walkers")
        members = AddMember(members, ann, "Chair")
        members = AddMember(members, bob, "Member")
        ' All forms are closed and the user logs in again, so the search is reached from a new
        ' Home through its menu item.
        CloseAllForms()

        home = LogInHome()
        home.GroupMembersToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1GroupMembersSearch)()
        ' "Bak" matches Baker and not Archer. Pump runs after the text change and before the grid
        ' is counted.
        search.TxtboxLastName.Text = "Bak"
        Pump()
        Assert.Equal(1, search.DgvPeople.Rows.Count)
        search.DgvPeople.Rows(0).Selected = True
        Press(search.BtnEdit)
        Dim entry = OpenForm(Of Frm1GroupMember)()
        ' The entry opened from the search shows the group's name and Bob's position, "Member",
        ' not Ann's "Chair".
        Assert.Equal("Walkers", entry.lblGroupName.Text)
        Assert.Equal("Member", entry.TxtboxPositionInGroup.Text)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub GroupIsDeactivatedFromTheGroupsList()
        Dim groups = CreateGroup(LogInHome(), "Walkers")
        SelectRow(groups.dgvGroups, "groupName", "Walkers")
        ' Deactivating a group goes through its own screen, and its notes are saved on the group.
        ' The save asks for confirmation first.
        Press(groups.BtnDeactivate)
        Dim deactivate = OpenForm(Of Frm1DeactivateGroup)()
        deactivate.TxtboxNotes.Text = "Disbanded"
        Press(deactivate.BtnSave)
        Assert.True(MessageShown("Deactivate this group?"))
        groups = OpenForm(Of Frm1Groups)()
        Assert.Equal("Walkers deactivated", groups.lblMessage.Text)
        ' The group row is kept: active is cleared, dateInactive is set to today as yyyy-MM-dd
        ' text, and the deactivation notes replace the group's notes.
        Dim row = Query("SELECT active, dateInactive, notes FROM groups_Table WHERE groupName = 'Walkers'").Rows(0)
        Assert.False(CBool(row("active")))
        Assert.Equal(Today.ToString("yyyy-MM-dd"), row("dateInactive"))
        Assert.Equal("Disbanded", row("notes"))
        ' The inactive group leaves the active list. BtnStatusChange then switches to the inactive
        ' list, where it appears as the only row.
        Assert.Equal(0, groups.dgvGroups.Rows.Count)

        Press(groups.BtnStatusChange)
        Assert.Equal(1, groups.dgvGroups.Rows.Count)
        SelectRow(groups.dgvGroups, "groupName", "Walkers")
        Press(groups.BtnMembers)
        ' An inactive group's members list still opens, but Add New is refused there with a
        ' message on that list.
        Press(OpenForm(Of Frm1GroupMembers)().BtnAddNew)
        Assert.Equal("You cannot add members to an inactive group", OpenForm(Of Frm1GroupMembers)().lblMessage.Text)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub SavesCheckTheirMessages()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim groups = CreateGroup(home, "Walkers")

        Press(groups.BtnAddNew)
        Dim group = OpenForm(Of Frm1Group)()
        ' Saving with no group name is refused on the group form itself, which stays open so its
        ' label can be read. It is closed afterwards.
        Press(group.BtnSave)
        Assert.Equal("Group Name is required", group.lblMessage.Text)
        group.Close()

        Dim members = AddMember(OpenMembers(OpenForm(Of Frm1Groups)(), "Walkers"), ann, "Chair")
        Press(members.BtnAddNew)
        Dim add = OpenForm(Of Frm1AddGroupMember)()
        SelectRow(add.DgvPeople, "ID", ann)
        ' Adding Ann a second time to the same group is refused with a message box.
        Press(add.BtnSave)
        Assert.True(MessageShown("This PCO is already a member of this group"))
        add.dtpActionDate.Value = Today.AddDays(-3)
        Dim other = NewPerson("Baker", "Bob")
        add.Close()
        Press(members.BtnAddNew)
        add = OpenForm(Of Frm1AddGroupMember)()
        SelectRow(add.DgvPeople, "ID", other)
        ' CreateGroup left the group's active date at today, so a join date 3 days back falls
        ' before it and is refused on the add screen.
        add.dtpActionDate.Value = Today.AddDays(-3)
        Press(add.BtnSave)
        Assert.Equal("Date active date cannot be prior to group active date", add.lblMessage.Text)
        add.Close()

        groups = OpenForm(Of Frm1Groups)()
        SelectRow(groups.dgvGroups, "groupName", "Walkers")
        Press(groups.BtnEdit)
        group = OpenForm(Of Frm1Group)()
        ' Delete is refused while the group has members, and the message appears on the group
        ' form.
        Press(group.BtnDelete)
        Assert.Equal("Cannot delete this group; members exist", group.lblMessage.Text)
        AssertNoErrorShown()
    End Sub

End Class
