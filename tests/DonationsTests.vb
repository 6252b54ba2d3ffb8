''' <summary>
''' Donations: adding one for a PCO, seeing it in the PCO's history, in the donation search, in
''' Home's Donations and in the donation query, and marking its thank-you.
''' </summary>
Public Class DonationsTests

    ''' <summary>
    ''' A fresh database per test instance lets rows be read without filters.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>
    ''' Adds a donation to the PCO through People's "Donate*" action and Frm1PCODonations, as a
    ''' user does, and leaves Frm1PCODonations open.
    ''' </summary>
    Private Function Donate(personID As Long, amount As String, Optional electronic As Boolean = False, Optional inKind As Boolean = False) As Frm1Donation
        ' Reuses the People screen already open, where the person was added.
        Dim people = OpenForm(Of Frm1People)()
        ' A screen already open is only raised, and picking the same action again does nothing.
        OpenForm(Of Frm1PCODonations)()?.Close()
        people.CmbboxNav.SelectedIndex = -1
        ' The person is picked by ID, so two people with donations never get mixed up.
        SelectRow(people.DgvPeople, "ID", personID)
        people.CmbboxNav.SelectedItem = "Donate*"
        Pump()
        Dim pcoDonations = OpenForm(Of Frm1PCODonations)()
        Press(pcoDonations.BtnAddNew)
        Dim donation = OpenForm(Of Frm1Donation)()
        ' Today's date is what the date-stored assert compares against.
        donation.dtpDonationDate.Value = Today.Date
        donation.TxtboxAmount.Text = amount
        donation.chkboxElectronic.Checked = electronic
        donation.chkboxInKind.Checked = inKind
        donation.TxtboxNotes.Text = "Spring appeal"
        ' Pump after Save lets the screens that reopen on save finish before a caller reads them.
        donation.BtnSave.PerformClick()
        Pump()
        Return donation
    End Function

    <Fact>
    Public Sub AddDonationForAPersonListsItWithItsTotal()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        Donate(id, "25.50")
        Dim row = Query("SELECT personID, amount, donationDate, thankYou, notes FROM donations_Table").Rows(0)
        ' CLng and CDbl convert the stored values, so the asserts do not depend on the column's
        ' numeric type.
        Assert.Equal(id, CLng(row("personID")))
        Assert.Equal(25.5, CDbl(row("amount")))
        ' The date is stored as yyyy-MM-dd text, not as a date value.
        Assert.Equal(Today.ToString("yyyy-MM-dd"), CStr(row("donationDate")))
        ' A new donation starts with its thank-you not sent.
        Assert.Equal(False, row("thankYou"))
        Dim pcoDonations = OpenForm(Of Frm1PCODonations)()
        Assert.Equal("Donation saved", pcoDonations.lblMessage.Text)
        Assert.Equal(1, pcoDonations.dgvPCODonations.Rows.Count)
        ' The count label shows the number of donations as text.
        Assert.Equal("1", pcoDonations.lblDonationCount.Text)
    End Sub

    <Fact>
    Public Sub DonationShowsInHistoryAndCanBeEditedThere()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        Donate(id, "40")
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", id)
        people.CmbboxNav.SelectedItem = "History*"
        Pump()
        Dim history = OpenForm(Of Frm1History)()
        Assert.Equal(1, history.dgvTransactions.Rows.Count)
        ' History lists the donation as a transaction with Type "Donation".
        Assert.Equal("Donation", history.dgvTransactions.Rows(0).Cells("Type").Value)
        Assert.Equal("1", history.lblDonationCount.Text)
        Press(history.BtnEdit)
        Dim donation = OpenForm(Of Frm1Donation)()
        ' The amount comes back as it was typed ("40", not "40.00").
        Assert.Equal("40", donation.TxtboxAmount.Text)
        donation.TxtboxAmount.Text = "45"
        donation.BtnSave.PerformClick()
        Pump()
        ' Saving the edit changes the one existing row instead of adding another.
        Assert.Equal(45.0, CDbl(Scalar("SELECT amount FROM donations_Table")))
        Assert.Equal("Donation modified", OpenForm(Of Frm1History)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub DonationIsDeletedFromHistory()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        Donate(id, "40")
        Dim people = OpenForm(Of Frm1People)()
        people.CmbboxNav.SelectedIndex = -1
        SelectRow(people.DgvPeople, "ID", id)
        people.CmbboxNav.SelectedItem = "History*"
        Pump()
        Dim history = OpenForm(Of Frm1History)()
        ' Cancel keeps the donation and leaves the history open.
        MessageBoxAnswer = DialogResult.Cancel
        history.dgvTransactions.Rows(0).Selected = True
        Press(history.BtnDelete)
        ' Delete asks first, and Cancel changes nothing.
        Assert.True(MessageShown("Confirm Deletion of donation"))
        Assert.False(history.IsDisposed)
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM donations_Table")))
        ' OK is the answer that confirms this screen's deletion.
        MessageBoxAnswer = DialogResult.OK
        history.dgvTransactions.Rows(0).Selected = True
        Press(history.BtnDelete)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM donations_Table")))
        people = OpenForm(Of Frm1People)()
        ' After the deletion, the message is shown on People.
        Assert.Equal("Donation Deleted", people.lblMessage.Text)
        ' With no donations left, the history counts 0 of them.
        SelectRow(people.DgvPeople, "ID", id)
        people.CmbboxNav.SelectedItem = "History*"
        Pump()
        ' The history count label reads "0" with no donations left.
        Assert.Equal("0", OpenForm(Of Frm1History)().lblDonationCount.Text)
    End Sub

    <Fact>
    Public Sub DonationSearchFindsTheDonationAndOpensItsDonorsHistory()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        Dim bob = PeopleTests.AddPerson("Cole", "Bob")
        ' The first donor's donation is electronic and the second donor's is in-kind, so each
        ' search box below matches one of them.
        Donate(id, "10", electronic:=True)
        Donate(bob, "5", inKind:=True)
        CloseAllForms()
        LogInHome().DonationsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1DonationSearch)()
        ' The electronic box reloads the donations through its own query.
        search.chkboxElectronic.Checked = True
        search.TxtboxLastName.Text = "Bak"
        Pump()
        ' The electronic box and the "Bak" last-name prefix together leave only the first donor's
        ' donation.
        Assert.Equal(1, search.dgvDonations.Rows.Count)
        Assert.Equal(9, search.dgvDonations.Columns.Count)
        search.dgvDonations.Rows(0).Selected = True
        search.BtnHistory.PerformClick()
        Pump()
        ' History puts the selected donor's ID, as a string, first in g_peopleIDs.
        Assert.Equal(CStr(id), g_peopleIDs(0))
        Dim history = OpenForm(Of Frm1History)()
        ' The header names the donor last name first.
        Assert.StartsWith("Baker, Ann", history.lblObjectIdentification.Text)
        Assert.Equal(1, history.dgvTransactions.Rows.Count)
        history.Close()
        search.chkboxInKind.Checked = True
        ' Checking in-kind unchecks electronic, so only one of the two boxes is on at a time.
        Assert.False(search.chkboxElectronic.Checked)
        Assert.True(search.chkboxInKind.Checked)
        ' With "Bak" still typed, no in-kind donation matches.
        Assert.Equal(0, search.dgvDonations.Rows.Count)
        search.TxtboxLastName.Text = ""
        ' Clearing the name leaves the second donor's in-kind donation alone. Cells(3) holds the
        ' last name.
        Assert.Equal("Cole", search.dgvDonations.Rows.Cast(Of DataGridViewRow)().Single().Cells(3).Value)
    End Sub

    <Fact>
    Public Sub HomeDonationsAddsADonationForAChosenDonor()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        CloseAllForms()
        Dim home = LogInHome()
        home.BtnDonations.PerformClick()
        Dim donations = OpenForm(Of Frm1Donations)()
        donations.BtnAddNew.PerformClick()
        Dim donation = OpenForm(Of Frm1Donation)()
        ' The donor combo's values are person IDs as strings.
        donation.CmbboxDonor.SelectedValue = CStr(id)
        donation.TxtboxAmount.Text = "12"
        donation.BtnSave.PerformClick()
        Pump()
        Assert.Equal(id, CLng(Scalar("SELECT personID FROM donations_Table")))
        donations = OpenForm(Of Frm1Donations)()
        Assert.Equal("Donation saved", donations.lblMessage.Text)
        Assert.Equal("Baker", donations.dgvDonations.Rows(0).Cells("Last Name").Value)
        ' The total shows with a dollar sign and no cents for a whole amount.
        Assert.Equal("$12", donations.lblDonationTotal.Text)
    End Sub

    <Fact>
    Public Sub DonationSaveChecksDonorAndAmount()
        LogInHome().BtnDonations.PerformClick()
        OpenForm(Of Frm1Donations)().BtnAddNew.PerformClick()
        Dim donation = OpenForm(Of Frm1Donation)()
        ' No people exist yet, so the donor check fails first.
        donation.BtnSave.PerformClick()
        Assert.Equal("You must select a donor", donation.lblMessage.Text)
        PeopleTests.AddPerson("Baker", "Ann")
        ' Home is reopened so the donor combo loads the person just added.
        CloseAllForms()
        LogInHome().BtnDonations.PerformClick()
        OpenForm(Of Frm1Donations)().BtnAddNew.PerformClick()
        donation = OpenForm(Of Frm1Donation)()
        ' Index 0 is the only donor.
        donation.CmbboxDonor.SelectedIndex = 0
        donation.BtnSave.PerformClick()
        Assert.Equal("You must enter an amount", donation.lblMessage.Text)
        ' "ten" passes the empty check but fails the numeric one.
        donation.TxtboxAmount.Text = "ten"
        donation.BtnSave.PerformClick()
        Assert.Equal("Amount is not numeric", donation.lblMessage.Text)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM donations_Table")))
    End Sub

    <Fact>
    Public Sub MarkingAThankYouLowersHomesPendingCount()
        Dim id = PeopleTests.AddPerson("Baker", "Ann")
        Donate(id, "10")
        Donate(id, "20")
        CloseAllForms()
        Dim home = LogInHome()
        ' Each unsent donation counts separately, so one donor's two donations give 2.
        Assert.Equal("Pending Thank Yous - 2", home.BtnPendingTYs.Text)
        home.BtnPendingTYs.PerformClick()
        Dim thankYous = OpenForm(Of Frm1ThankYous)()
        Assert.Equal(2, thankYous.dgvThankYous.Rows.Count)
        thankYous.BtnSave.PerformClick()
        ' Save with no row ticked writes nothing and asks for one.
        Assert.Equal("You must check at least one thank you", thankYous.lblMessage.Text)
        thankYous.dgvThankYous.Rows(0).Cells("Sent").Value = True
        thankYous.BtnSave.PerformClick()
        Pump()
        ' Only the ticked row is marked, with thankYou 1 and today's date as yyyy-MM-dd text.
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM donations_Table WHERE thankYou = 1 AND thankYouDate = @p0", Today.ToString("yyyy-MM-dd"))))
        home = OpenForm(Of Frm1Home)()
        ' Home's pending count drops from 2 to 1.
        Assert.Equal("Pending Thank Yous - 1", home.BtnPendingTYs.Text)
        Assert.Equal("Thank yous updated", home.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub DonationQueryListsDonationsAndTopDonors()
        Dim ann = PeopleTests.AddPerson("Baker", "Ann")
        Dim bob = PeopleTests.AddPerson("Cole", "Bob")
        Donate(ann, "10")
        Donate(bob, "30")
        Donate(ann, "5")
        CloseAllForms()
        LogInHome().DonationsToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1DonationQuery)()
        ' With no ranking chosen, Go lists each of the 3 donations.
        query.BtnGo.PerformClick()
        Assert.Equal(3, query.DgvDonations.Rows.Count)
        query.rbAmount.Checked = True
        ' By amount, the second donor (30) ranks above the first (10 + 5 = 15).
        query.BtnGo.PerformClick()
        Assert.Equal("Cole", query.DgvDonations.Rows(0).Cells("lastName").Value)
        query.rbCount.Checked = True
        ' By count, the first donor's 2 donations rank above 1. The "amount" column then holds the
        ' count, 2.
        query.BtnGo.PerformClick()
        Assert.Equal("Baker", query.DgvDonations.Rows(0).Cells("lastName").Value)
        Assert.Equal(2L, CLng(query.DgvDonations.Rows(0).Cells("amount").Value))
        query.DgvDonations.Rows(0).Selected = True
        ' History from the query opens the first donor's 2 donations.
        query.BtnHistory.PerformClick()
        Pump()
        Assert.Equal(2, OpenForm(Of Frm1History)().dgvTransactions.Rows.Count)
        ' A begin date of tomorrow is after the end date the screen holds, so Go shows the date
        ' message.
        query.dtpBeginDate.Value = Today.AddDays(1)
        query.BtnGo.PerformClick()
        Assert.Equal("Begin date cannot be after end date", query.lblMessage.Text)
    End Sub

End Class
