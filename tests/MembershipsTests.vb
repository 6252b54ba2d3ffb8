Imports System.Reflection

''' <summary>
''' Memberships (Home's Memberships button, Frm1People's "Membership*" action, the membership query
''' and search) and spay/neuter vouchers (Home's Spay/Neuter Vouchers button and menus, Frm1People's
''' "Spay/Neuter Voucher*" action).
''' </summary>
Public Class MembershipsTests
    ''' <summary>
    ''' This WithEvents timer ticks every 50 ms. It is started around clicks that open the modal
    ''' Notes box; ShowDialog blocks the test's thread, but timer ticks still run inside the modal
    ''' message loop, so the handler can answer the box.
    ''' </summary>
    Private WithEvents inputBoxTimer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' This is the text the timer types into the Notes box; it stays empty until a test sets it.
    ''' </summary>
    Private inputBoxAnswer As String = String.Empty

    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>No screen of a job may report a failure.</summary>
    Private Shared Sub AssertNoErrorShown()
        ' Any recorded message whose text contains "Error" (case-sensitive) fails the test,
        ' including "Navigation Error" and validation messages that start with "Error -".
        Assert.DoesNotContain(MessagesShown, Function(m) m.Contains("Error"))
    End Sub

    ''' <summary>Clicks a Button, or a PictureBox or Label used as a button.</summary>
    Private Shared Sub Click(c As Control)
        ' Buttons are clicked with PerformClick. Other controls have no such method, so the
        ' protected Control.OnClick is invoked through reflection, raising Click as a mouse click
        ' would and running any override.
        If TypeOf c Is Button Then
            DirectCast(c, Button).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        End If
        Pump()
    End Sub

    Private Shared Function NewPerson(lastName As String, firstName As String) As String
        ' InsertPerson gives no ID back here, so the new person's ID is read as the largest ID in
        ' people_Table. This relies on the new row having the largest ID. The ID is returned as
        ' text for SelectRow and query parameters.
        peopleDB.InsertPerson(New cPeople With {.lastName = lastName, .firstName = firstName, .entityType = "Person"})
        Return CStr(Scalar("SELECT MAX(ID) FROM people_Table"))
    End Function

    Private Shared Sub NewMembershipType(type As String)
        ' The type name is bound as parameter @p0; the other columns hold fixed values.
        Query("INSERT INTO membershipTypes_Table (rescueID, rescueAcronym, dateEntered, enteredBy, membershipType) VALUES (1, 'DEMO', '2024-01-01', 'seed', @p0)", type)
    End Sub

    ''' <summary>Home's PCOs button, the person's row, then an action of the people list.</summary>
    Private Shared Sub PeopleAction(home As Frm1Home, personID As String, action As String)
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        MessagesShown.Clear() ' what the people list itself reports is not this area's
        ' The row is found by the value in the "ID" column, not by display text.
        SelectRow(people.DgvPeople, "ID", personID)
        ' Choosing an item in CmbboxNav starts that action for the selected row; callers then pick
        ' up the screen it opened with OpenForm.
        people.CmbboxNav.SelectedItem = action
        Pump()
    End Sub

    ''' <summary>Answers the comp renewal's notes InputBox (a plain form titled "Notes").</summary>
    Private Sub inputBoxTimer_Tick(sender As Object, e As EventArgs) Handles inputBoxTimer.Tick
        ' The forms are snapshotted because setting DialogResult on a modal form closes it and
        ' ends its ShowDialog with OK. The first TextBox on the form receives the answer. If no
        ' form is titled "Notes", a tick does nothing.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Text = "Notes" Then
                f.Controls.OfType(Of TextBox)().First().Text = inputBoxAnswer
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Private Shared Function Member(personID As String) As DataTable
        ' Only Detail rows are returned, ordered by ID, so Rows(0) is the first membership and
        ' later rows are comps. The Master row holds values such as newOrRenewal.
        Return Query("SELECT * FROM membership_Table WHERE personID = @p0 AND rectype = 'Detail' ORDER BY ID", personID)
    End Function

#Region "Memberships"

    <Fact>
    Public Sub MembershipIsRecordedFromTheMembershipsScreen()
        ' A membership type must exist, or Home's Memberships button opens no screen.
        NewMembershipType("Individual")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Query("UPDATE people_Table SET notes = 'Likes cats' WHERE ID = @p0", ann)
        home.BtnMemberships.PerformClick()
        Dim memberships = OpenForm(Of Frm1Memberships)()
        SelectRow(memberships.DgvPeople, "ID", ann)
        ' Selecting the person's row ticks its chk column.
        Assert.True(CBool(memberships.DgvPeople.SelectedRows(0).Cells("chk").Value))
        Assert.Equal("Likes cats", memberships.DgvPeople.SelectedRows(0).Cells("notesColumn").Value)
        ' With only "Individual" defined, RadioButton5 is already checked, and the saved type is
        ' "Individual".
        Assert.True(memberships.RadioButton5.Checked)
        memberships.TxtboxAmount.Text = "25"
        Click(memberships.BtnSave)

        Assert.Equal("Archer membership saved", OpenForm(Of Frm1Memberships)().lblMessage.Text)
        Dim detail = Member(ann).Rows(0)
        Assert.Equal("Individual", detail("membershipType"))
        Assert.Equal(25D, Convert.ToDecimal(detail("amount")))
        ' The expiry defaults to one year from today and is stored as yyyy-MM-dd text.
        Assert.Equal(Today.AddYears(1).ToString("yyyy-MM-dd"), detail("expirationDate"))
        ' The person's Master row marks this first membership as New.
        Assert.Equal("New", Scalar("SELECT newOrRenewal FROM membership_Table WHERE personID = @p0 AND rectype = 'Master'", ann))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipIsAddedEditedAndDeletedFromThePeopleList()
        NewMembershipType("Individual")
        ' Two types are created so the radio button chosen matters; the edit below checks that the
        ' same button is restored.
        NewMembershipType("Family")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        PeopleAction(home, ann, "Membership*")
        Dim pcoMemberships = OpenForm(Of Frm1PCOMemberships)()

        Click(pcoMemberships.BtnAddNew)
        Dim membership = OpenForm(Of Frm1Membership)()
        membership.RadioButton4.Checked = True
        membership.TxtboxAmount.Text = "40"
        Click(membership.BtnSave)
        pcoMemberships = OpenForm(Of Frm1PCOMemberships)()
        Assert.Equal("Archer Membership saved", pcoMemberships.lblMessage.Text)
        Assert.Equal(1, pcoMemberships.dgvPCOMemberships.Rows.Count)
        ' The row ID is kept to prove the edit updates this row instead of inserting another.
        Dim id = Member(ann).Rows(0)("ID")

        ' An edit that keeps the type and expiry is not a duplicate of itself.
        pcoMemberships.dgvPCOMemberships.Rows(0).Selected = True
        Click(pcoMemberships.BtnEdit)
        membership = OpenForm(Of Frm1Membership)()
        Assert.True(membership.RadioButton4.Checked)
        membership.TxtboxAmount.Text = "45"
        Click(membership.BtnSave)
        pcoMemberships = OpenForm(Of Frm1PCOMemberships)()
        Assert.Equal("Archer Membership modified", pcoMemberships.lblMessage.Text)
        Assert.Equal(45D, Convert.ToDecimal(Scalar("SELECT amount FROM membership_Table WHERE ID = @p0", id)))

        pcoMemberships.dgvPCOMemberships.Rows(0).Selected = True
        Click(pcoMemberships.BtnDelete)
        ' The count has no rectype filter, so the delete must remove the Master row as well as the
        ' Detail row.
        Assert.True(MessageShown("Confirm Deletion of membership"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM membership_Table WHERE personID = @p0", ann))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipQueryListsCurrentMembersAndCompsRenewals()
        NewMembershipType("Individual")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        NewPerson("Baker", "Bob")
        home.BtnMemberships.PerformClick()
        Dim memberships = OpenForm(Of Frm1Memberships)()
        SelectRow(memberships.DgvPeople, "ID", ann)
        ' Only the first person gets a membership, saved with the defaults, so the second person
        ' stays a never-member for the queries below.
        Click(memberships.BtnSave)
        CloseAllForms()

        home = LogInHome()
        home.MembershipsToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1MembershipQuery)()
        ' lblGo is a Label used as a button, which is why it goes through Click.
        Click(query.lblGo)
        Assert.Equal(1, query.DgvPeople.Rows.Count)
        ' Column index 2 of the query grid holds the last name.
        Assert.Equal("Archer", query.DgvPeople(2, 0).Value)
        Assert.Equal("There are 1 current members", query.lblResults.Text)
        ' A name that matches nothing, once cleared, lists the members again.
        query.TxtboxLastName.Text = "Zz"
        ' Clearing the box changes the list at once, without another Go.
        query.TxtboxLastName.Text = ""
        Assert.Equal(1, query.DgvPeople.Rows.Count)

        query.rbNeverAMember.Checked = True
        Click(query.lblGo)
        ' Never-a-member lists only the second person.
        Assert.Equal(1, query.DgvPeople.Rows.Count)
        Assert.Equal("Baker", query.DgvPeople(2, 0).Value)

        ' Comp the current member's renewal, with the notes typed in.
        query.rbCurrentMembers.Checked = True
        Click(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        inputBoxAnswer = "Board member"
        ' The timer must be running before the click, because ShowDialog blocks until a tick
        ' answers the box. It is stopped afterwards so it cannot answer a later dialog.
        inputBoxTimer.Start()
        Click(query.BtnCompSelected)
        inputBoxTimer.Stop()
        ' In months 1, 11 and 12 the comp is expected to save; in any other month the screen's
        ' renewal-window message is expected.
        If {1, 11, 12}.Contains(Today.Month) Then
            Assert.Equal("Membership(s) comp'ed", query.lblMessage.Text)
            ' Member orders Detail rows by ID, so Rows(1) is the comp added after the first
            ' membership.
            Dim comp = Member(ann).Rows(1)
            Assert.Equal("Board member", comp("notes"))
            ' The comp expires on December 31: of next year when the month is after October,
            ' otherwise of this year. For example, month 11 gives next year's December 31 and
            ' month 1 gives this year's.
            Assert.Equal(New Date(If(Today.Month > 10, Today.Year + 1, Today.Year), 12, 31).ToString("yyyy-MM-dd"), comp("expirationDate"))
        Else
            Assert.Equal("Renewals must occur between November and February", query.lblMessage.Text)
        End If

        ' The day-first rescue lists the members whose membership ends this year.
        TestSupport.Query("UPDATE membership_Table SET expirationDate = @p0 WHERE rectype = 'Master'", Today.Year & "-12-31")
        g_rescueAcronym = "ROAR"
        query.rbExpiringMembers.Checked = True
        Click(query.lblGo)
        Assert.Equal("There are 1 expiring members", query.lblResults.Text)
        ' A query of renewals leaves the day-first culture in place; its comp still saves.
        query.chkboxOther.Checked = True
        query.rbRenewals.Checked = True
        Click(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        inputBoxTimer.Start()
        Click(query.BtnCompSelected)
        inputBoxTimer.Stop()
        ' In comp months the person then has three Detail rows: the first membership and two
        ' comps.
        If {1, 11, 12}.Contains(Today.Month) Then Assert.Equal(3, Member(ann).Rows.Count)
        query.chkboxOther.Checked = False

        ' One who never was a member opens their history.
        query.rbNeverAMember.Checked = True
        Click(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        Click(query.BtnHistory)
        ' History opens for the selected person, with the label starting "Last, First".
        Assert.StartsWith("Baker, Bob", OpenForm(Of Frm1History)().lblObjectIdentification.Text)
        Click(OpenForm(Of Frm1History)().BtnClose)
        ' After History closes, the query screen is fetched again and rerun, and the row is
        ' reselected before Edit.
        query = OpenForm(Of Frm1MembershipQuery)()
        query.rbNeverAMember.Checked = True
        Click(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        Click(query.BtnEdit)
        ' Edit on a never-member opens the person screen, not a membership screen.
        Assert.Equal("Baker", OpenForm(Of Frm1Person)().TxtboxLastName.Text)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipIsFoundEditedAndDeletedFromTheSearch()
        NewMembershipType("Individual")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        NewPerson("Baker", "Bob")
        ' The loop saves a membership for each of the two people. The second ID is read as the
        ' largest ID because that person was inserted last.
        For Each person In {ann, CStr(Scalar("SELECT MAX(ID) FROM people_Table"))}
            home.BtnMemberships.PerformClick()
            Dim memberships = OpenForm(Of Frm1Memberships)()
            SelectRow(memberships.DgvPeople, "ID", person)
            Click(memberships.BtnSave)
            ' The screen is closed each pass so the next button click opens a fresh one.
            memberships.Close()
        Next

        home.MembershipsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1MembershipSearch)()
        Assert.Equal(2, search.dgvMembers.Rows.Count)
        ' Typing filters the list at once, and a partial last name matches.
        search.TxtboxLastName.Text = "Arch"
        Assert.Equal(1, search.dgvMembers.Rows.Count)
        search.dgvMembers.Rows(0).Selected = True
        Click(search.BtnEdit)
        Dim details = OpenForm(Of Frm1MembershipDetails)()
        details.TxtboxAmount.Text = "30"
        details.TxtboxNotes.Text = "Paid at the fair"
        Click(details.BtnSave)
        search = OpenForm(Of Frm1MembershipSearch)()
        Assert.Equal("Membership updated", search.lblMessage.Text)
        ' After an edit, the search comes back with its filter text still in place.
        Assert.Equal("Arch", search.TxtboxLastName.Text)
        Assert.Equal("Paid at the fair", Member(ann).Rows(0)("notes"))

        search.dgvMembers.Rows(0).Selected = True
        Click(search.BtnEdit)
        Click(OpenForm(Of Frm1MembershipDetails)().BtnDelete)
        Assert.Equal("Membership deleted", OpenForm(Of Frm1MembershipSearch)().lblMessage.Text)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM membership_Table WHERE personID = @p0", ann))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipSavesCheckTheirMessages()
        NewMembershipType("Individual")
        NewMembershipType("Family")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")

        home.BtnMemberships.PerformClick()
        Dim memberships = OpenForm(Of Frm1Memberships)()
        ' Each save stops at the first failing check, in this order: no PCO, no type, expiry
        ' before the received date, non-numeric amount, duplicate. Each fix exposes the next
        ' message.
        Click(memberships.BtnSave)
        Assert.Equal("You must select a PCO", memberships.lblMessage.Text)
        SelectRow(memberships.DgvPeople, "ID", ann)
        Click(memberships.BtnSave)
        ' With two types defined no type is preselected, so this message appears.
        Assert.Equal("You must indicate the type of membership", memberships.lblMessage.Text)
        memberships.RadioButton5.Checked = True
        ' An expiry of yesterday falls before the received date of today.
        memberships.dtpExpirationDate.Value = Today.AddDays(-1)
        Click(memberships.BtnSave)
        Assert.Equal("Error - Received date after Expiration Date", memberships.lblMessage.Text)
        memberships.dtpExpirationDate.Value = Today.AddYears(1)
        memberships.TxtboxAmount.Text = "ten"
        Click(memberships.BtnSave)
        Assert.Equal("Error - Amount must be a number", memberships.lblMessage.Text)
        ' None of the rejected saves wrote a row.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM membership_Table")))
        ' An empty amount passes the number check, so this save succeeds and the screen is fetched
        ' again.
        memberships.TxtboxAmount.Text = String.Empty
        Click(memberships.BtnSave)
        memberships = OpenForm(Of Frm1Memberships)()
        SelectRow(memberships.DgvPeople, "ID", ann)
        memberships.RadioButton5.Checked = True
        memberships.dtpExpirationDate.Value = Today.AddYears(1)
        Click(memberships.BtnSave)
        ' The same person, type and expiry a second time is refused as a duplicate.
        Assert.Equal("Membership record already exists", memberships.lblMessage.Text)

        home.MembershipsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1MembershipSearch)()
        ' ClearSelection leaves Edit without a row, so it asks for one.
        search.dgvMembers.ClearSelection()
        Click(search.BtnEdit)
        Assert.Equal("Please select a membership record", search.lblMessage.Text)
        search.dgvMembers.Rows(0).Selected = True
        Click(search.BtnEdit)
        Dim details = OpenForm(Of Frm1MembershipDetails)()
        details.TxtboxAmount.Text = "ten"
        Click(details.BtnSave)
        Assert.Equal("Error - Amount must be a number", details.lblMessage.Text)
    End Sub

#End Region

#Region "Vouchers"

    ''' <summary>Fills the voucher screen with a valid open voucher for the pet.</summary>
    Private Shared Sub FillVoucher(voucher As Frm1Voucher, petsName As String, number As String)
        ' The application date is 10 days back and the sent date 5 days back, so the sent date is
        ' not before the received date. The fee and amount are numeric.
        voucher.dtpAppReceivedDate.Value = Today.AddDays(-10)
        voucher.TxtboxPetsName.Text = petsName
        voucher.rbDog.Checked = True
        voucher.rbFemale.Checked = True
        voucher.TxtboxFeeReceived.Text = "10"
        voucher.chkboxApproved.Checked = True
        voucher.TxtboxVoucherNumber.Text = number
        voucher.TxtboxAmount.Text = "75"
        voucher.dtpSentDate.Value = Today.AddDays(-5)
    End Sub

    ''' <summary>Home's Spay/Neuter Vouchers button, Add, the PCO picked on the voucher screen.</summary>
    Private Shared Function AddVoucher(home As Frm1Home, personID As String, petsName As String, number As String) As Frm1SpayNeuterVoucher
        home.BtnSpayNeuterVouchers.PerformClick()
        ' Add is clicked on the list, and the PCO is picked in the voucher screen's own people
        ' grid.
        Click(OpenForm(Of Frm1SpayNeuterVoucher)().BtnAddNew)
        Dim voucher = OpenForm(Of Frm1Voucher)()
        SelectRow(voucher.DgvPeople, "ID", personID)
        FillVoucher(voucher, petsName, number)
        Click(voucher.BtnSave)
        ' Save returns to the voucher list, and the caller gets that screen back.
        Return OpenForm(Of Frm1SpayNeuterVoucher)()
    End Function

    <Fact>
    Public Sub VoucherIsAddedFromTheVoucherList()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim list = AddVoucher(home, ann, "Rex", "V-100")
        Assert.Equal("Voucher saved", list.lblMessage.Text)
        Assert.Equal(1, list.DgvVouchers.Rows.Count)
        Dim row = Query("SELECT * FROM spayNeuterVouchers_Table").Rows(0)
        ' The ID is held as text, so both sides are converted to Long before comparing.
        Assert.Equal(CLng(ann), CLng(row("personID")))
        Assert.Equal("Open", row("status"))
        Assert.Equal("Dog", row("animal"))
        Assert.Equal("Female", row("gender"))
        Assert.Equal(75D, Convert.ToDecimal(row("amount")))
        ' The sent date is stored as yyyy-MM-dd text.
        Assert.Equal(Today.AddDays(-5).ToString("yyyy-MM-dd"), row("sentDate"))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub VoucherIsAddedForAPersonAndEditedFromTheList()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        PeopleAction(home, ann, "Spay/Neuter Voucher*")
        Dim voucher = OpenForm(Of Frm1Voucher)()
        ' A voucher started from a person's row is already tied to that person, so the people grid
        ' is hidden.
        Assert.False(voucher.DgvPeople.Visible)
        ' The label counts the vouchers sent to this person in the past year: 0 here, and 1 when
        ' the saved voucher is reopened.
        Assert.Equal("0 voucher(s) sent to this PCO in the past year", voucher.lblCertsInPastYear.Text)
        FillVoucher(voucher, "Rex", "V-100")
        Click(voucher.BtnSave)
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM spayNeuterVouchers_Table WHERE personID = @p0 AND status = 'Open'", ann))
        ' A save started from the people list returns to that list.
        Assert.Equal("Voucher saved", OpenForm(Of Frm1People)().lblMessage.Text)
        CloseAllForms()
        MessagesShown.Clear() ' the people list reopened above reports its own load

        home = LogInHome()
        home.BtnSpayNeuterVouchers.PerformClick()
        Dim list = OpenForm(Of Frm1SpayNeuterVoucher)()
        list.DgvVouchers.Rows(0).Selected = True
        Click(list.BtnEdit)
        voucher = OpenForm(Of Frm1Voucher)()
        Assert.Equal("Rex", voucher.TxtboxPetsName.Text)
        Assert.Equal("1 voucher(s) sent to this PCO in the past year", voucher.lblCertsInPastYear.Text)
        voucher.TxtboxPetsName.Text = "Rexy"
        Click(voucher.BtnSave)
        Assert.Equal("Voucher modified", OpenForm(Of Frm1SpayNeuterVoucher)().lblMessage.Text)
        Assert.Equal("Rexy", Scalar("SELECT petsName FROM spayNeuterVouchers_Table"))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub VoucherIsClosedEditedAndReopened()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim list = AddVoucher(home, ann, "Rex", "V-100")

        list.DgvVouchers.Rows(0).Selected = True
        ' Closing a voucher is started from CmbboxNav on the selected row.
        list.CmbboxNav.SelectedItem = "Close Voucher"
        Pump()
        Dim close = OpenForm(Of Frm1VoucherClose)()
        ' Used is preselected on the close screen.
        Assert.True(close.rbUsed.Checked)
        close.TxtboxClinic.Text = "Main Street Vet"
        close.TxtboxAmountPaid.Text = "70"
        close.TxtboxCheckNumber.Text = "1001"
        Click(close.BtnSave)
        list = OpenForm(Of Frm1SpayNeuterVoucher)()
        Assert.Equal("Voucher closed", list.lblMessage.Text)
        Dim row = Query("SELECT * FROM spayNeuterVouchers_Table").Rows(0)
        Assert.Equal("Closed", row("status"))
        Assert.True(CBool(row("used")))
        Assert.Equal("Main Street Vet", row("clinic"))
        ' The date paid defaults to today.
        Assert.Equal(Today.ToString("yyyy-MM-dd"), row("datePaid"))

        ' The Closed filter shows the closed voucher, and Edit on it opens the close screen again.
        list.rbClosed.Checked = True
        list.DgvVouchers.Rows(0).Selected = True
        Click(list.BtnEdit)
        close = OpenForm(Of Frm1VoucherClose)()
        Assert.Equal("Main Street Vet", close.TxtboxClinic.Text)
        close.TxtboxAmountPaid.Text = "72.50"
        Click(close.BtnSave)
        list = OpenForm(Of Frm1SpayNeuterVoucher)()
        Assert.Equal("Voucher modified", list.lblMessage.Text)
        ' "72.50" is stored as 72.5.
        Assert.Equal(72.5D, Convert.ToDecimal(Scalar("SELECT amountPaid FROM spayNeuterVouchers_Table")))

        list.rbAll.Checked = True
        list.DgvVouchers.Rows(0).Selected = True
        list.CmbboxNav.SelectedItem = "Reopen Voucher"
        Pump()
        ' Reopen asks first; the list then keeps one row because rbAll shows open and closed
        ' vouchers alike.
        Assert.True(MessageShown("Do you want to reopen this voucher?"))
        Assert.Equal("Voucher reopened", list.lblMessage.Text)
        Assert.Equal("Open", Scalar("SELECT status FROM spayNeuterVouchers_Table"))
        Assert.Equal(1, list.DgvVouchers.Rows.Count)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub VoucherIsFoundInTheSearchAndTheQuery()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        Dim bob = NewPerson("Baker", "Bob")
        ' The list returned by AddVoucher is closed, so the next call opens a fresh list.
        AddVoucher(home, ann, "Rex", "V-100").Close()
        AddVoucher(home, bob, "Tom", "V-101").Close()

        home.SpayNeuterVouchersToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1VoucherSearch)()
        Assert.Equal(2, search.dgvVouchers.Rows.Count)
        ' "To" matches only the second pet's name.
        search.TxtboxPetsName.Text = "To"
        Assert.Equal(1, search.dgvVouchers.Rows.Count)
        search.dgvVouchers.Rows(0).Selected = True
        Click(search.BtnEdit)
        Dim voucher = OpenForm(Of Frm1Voucher)()
        Assert.Equal("Tom", voucher.TxtboxPetsName.Text)
        voucher.TxtboxNotes.Text = "Needs a follow-up call"
        Click(voucher.BtnSave)
        search = OpenForm(Of Frm1VoucherSearch)()
        Assert.Equal("Voucher modified", search.lblMessage.Text)
        ' The filter text survives the return from the edit.
        Assert.Equal("To", search.TxtboxPetsName.Text)
        Assert.Equal(1, search.dgvVouchers.Rows.Count)
        Assert.Equal("Needs a follow-up call", Scalar("SELECT notes FROM spayNeuterVouchers_Table WHERE personID = @p0", bob))
        search.Close()

        home.SpayNeuterVouchersToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1VoucherQuery)()
        Click(query.BtnQuery)
        Assert.Equal(2, query.dgvVouchers.Rows.Count)
        query.rbMale.Checked = True
        Click(query.BtnQuery)
        ' Both vouchers are for female dogs, so the Male filter lists none.
        Assert.Equal(0, query.dgvVouchers.Rows.Count)
        query.rbFemale.Checked = True
        query.rbUsed.Checked = True
        Click(query.BtnQuery)
        ' Neither voucher has been closed as used, so the Used filter finds nothing.
        Assert.Equal("There are no vouchers for this query", query.lblResults.Text)
        query.rbIssued.Checked = True
        Click(query.BtnQuery)
        ' The row is chosen by the personID column.
        SelectRow(query.dgvVouchers, "personID", ann)
        Click(query.BtnEdit)
        Assert.Equal("Rex", OpenForm(Of Frm1Voucher)().TxtboxPetsName.Text)
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub UnreadableVouchersOpenTheExplainer()
        Dim home = LogInHome()
        ' With the table dropped, the vouchers cannot be read, so the search menu opens the
        ' explainer screen instead of the search screen.
        Query("DROP TABLE spayNeuterVouchers_Table")
        home.SpayNeuterVouchersToolStripMenuItem.PerformClick()
        Assert.NotNull(OpenForm(Of Frm1VoucherExplainer)())
        Assert.Null(OpenForm(Of Frm1VoucherSearch)())
    End Sub

    <Fact>
    Public Sub VoucherSavesCheckTheirMessages()
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        home.BtnSpayNeuterVouchers.PerformClick()
        Click(OpenForm(Of Frm1SpayNeuterVoucher)().BtnAddNew)
        Dim voucher = OpenForm(Of Frm1Voucher)()
        ' expect saves, checks the message, then applies the change that clears that error, so the
        ' next save reaches the next check. The calls below follow the order of the screen's
        ' checks.
        Dim expect = Sub(message As String, change As Action)
                         Click(voucher.BtnSave)
                         Assert.Equal(message, voucher.lblMessage.Text)
                         change()
                     End Sub
        expect("Please select a PCO", Sub() SelectRow(voucher.DgvPeople, "ID", ann))
        expect("You must enter the pet's name", Sub() voucher.TxtboxPetsName.Text = "Rex")
        expect("You must indicate cat or dog", Sub() voucher.rbCat.Checked = True)
        expect("You must indicate male or female", Sub() voucher.rbMale.Checked = True)
        ' "ten" fills the fee but is not numeric, so the next save reports that.
        expect("You must enter the fee received", Sub() voucher.TxtboxFeeReceived.Text = "ten")
        expect("Fee is not numeric", Sub() voucher.TxtboxFeeReceived.Text = "10")
        expect("You must enter the voucher number", Sub() voucher.TxtboxVoucherNumber.Text = "V-1")
        expect("You must enter the voucher amount", Sub() voucher.TxtboxAmount.Text = "lots")
        expect("Amount is not numeric", Sub() voucher.TxtboxAmount.Text = "75")
        ' Received today with sent two days earlier puts the sent date before the received date.
        voucher.dtpAppReceivedDate.Value = Today
        voucher.dtpSentDate.Value = Today.AddDays(-2)
        expect("Sent date cannot be before application received date", Sub() voucher.dtpSentDate.Value = Today)
        Click(voucher.BtnSave)
        Dim list = OpenForm(Of Frm1SpayNeuterVoucher)()
        Assert.Equal("Voucher saved", list.lblMessage.Text)

        list.DgvVouchers.Rows(0).Selected = True
        list.CmbboxNav.SelectedItem = "Close Voucher"
        Pump()
        Dim close = OpenForm(Of Frm1VoucherClose)()
        Dim expectClose = Sub(message As String, change As Action)
                              Click(close.BtnSave)
                              Assert.Equal(message, close.lblMessage.Text)
                              change()
                          End Sub
        expectClose("You must enter a clinic", Sub() close.TxtboxClinic.Text = "Main Street Vet")
        expectClose("You must enter an amount", Sub() close.TxtboxAmountPaid.Text = "a lot")
        expectClose("Amount is not numeric", Sub() close.TxtboxAmountPaid.Text = "70")
        ' A date paid of tomorrow is in the future.
        close.dtpDatePaid.Value = Today.AddDays(1)
        ' Yesterday is before the sent date (today), so the next save reports that. After
        ' switching to Unused, the next message is about notes instead.
        expectClose("Date paid cannot be in the future", Sub() close.dtpDatePaid.Value = Today.AddDays(-1))
        expectClose("Date paid cannot be before sent date", Sub() close.rbUnused.Checked = True)
        expectClose("You must enter notes", Sub() close.TxtboxNotes.Text = "Owner moved away")
        Click(close.BtnSave)
        list = OpenForm(Of Frm1SpayNeuterVoucher)()
        Assert.Equal("Voucher closed", list.lblMessage.Text)
        ' The voucher was closed as unused.
        Assert.False(CBool(Scalar("SELECT used FROM spayNeuterVouchers_Table")))

        list.rbClosed.Checked = True
        list.DgvVouchers.Rows(0).Selected = True
        list.CmbboxNav.SelectedItem = "Close Voucher"
        Pump()
        ' Choosing Close on a voucher that is already closed is refused.
        Assert.Equal("Voucher already closed", list.lblMessage.Text)
    End Sub

#End Region

End Class
