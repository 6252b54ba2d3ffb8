Imports System.Reflection

''' <summary>
''' Memberships (Home's Memberships button, Frm1People's "Membership*" action, the membership query
''' and search) and spay/neuter vouchers (Home's Spay/Neuter Vouchers button and menus, Frm1People's
''' "Spay/Neuter Voucher*" action).
''' </summary>
Public Class MembershipsTests
    Private WithEvents inputBoxTimer As New Timer With {.Interval = 50}
    Private inputBoxAnswer As String = String.Empty

    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>No screen of a job may report a failure.</summary>
    Private Shared Sub AssertNoErrorShown()
        Assert.DoesNotContain(MessagesShown, Function(m) m.Contains("Error"))
    End Sub

    ''' <summary>Clicks a Button, or a PictureBox or Label used as a button.</summary>
    Private Shared Sub Click(c As Control)
        If TypeOf c Is Button Then
            DirectCast(c, Button).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        End If
        Pump()
    End Sub

    Private Shared Function NewPerson(lastName As String, firstName As String) As String
        peopleDB.InsertPerson(New cPeople With {.lastName = lastName, .firstName = firstName, .entityType = "Person"})
        Return CStr(Scalar("SELECT MAX(ID) FROM people_Table"))
    End Function

    Private Shared Sub NewMembershipType(type As String)
        Query("INSERT INTO membershipTypes_Table (rescueID, rescueAcronym, dateEntered, enteredBy, membershipType) VALUES (1, 'DEMO', '2024-01-01', 'seed', @p0)", type)
    End Sub

    Private Shared Sub SelectRow(grid As DataGridView, column As String, value As Object)
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(column).Value) = CStr(value) Then
                row.Selected = True
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException("No row with " & column & " = " & CStr(value))
    End Sub

    ''' <summary>Home's PCOs button, the person's row, then an action of the people list.</summary>
    Private Shared Sub PeopleAction(home As Frm1Home, personID As String, action As String)
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        MessagesShown.Clear() ' what the people list itself reports is not this area's
        SelectRow(people.DgvPeople, "ID", personID)
        people.CmbboxNav.SelectedItem = action
        Pump()
    End Sub

    ''' <summary>Answers the comp renewal's notes InputBox (a plain form titled "Notes").</summary>
    Private Sub inputBoxTimer_Tick(sender As Object, e As EventArgs) Handles inputBoxTimer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Text = "Notes" Then
                f.Controls.OfType(Of TextBox)().First().Text = inputBoxAnswer
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Private Shared Function Member(personID As String) As DataTable
        Return Query("SELECT * FROM membership_Table WHERE personID = @p0 AND rectype = 'Detail' ORDER BY ID", personID)
    End Function

#Region "Memberships"

    <Fact>
    Public Sub MembershipIsRecordedFromTheMembershipsScreen()
        NewMembershipType("Individual")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        home.BtnMemberships.PerformClick()
        Dim memberships = OpenForm(Of Frm1Memberships)()
        SelectRow(memberships.DgvPeople, "ID", ann)
        Assert.True(memberships.RadioButton5.Checked)
        memberships.TxtboxAmount.Text = "25"
        Click(memberships.BtnSave)

        Assert.Equal("Archer membership saved", OpenForm(Of Frm1Memberships)().lblMessage.Text)
        Dim detail = Member(ann).Rows(0)
        Assert.Equal("Individual", detail("membershipType"))
        Assert.Equal(25D, Convert.ToDecimal(detail("amount")))
        Assert.Equal(Today.AddYears(1).ToString("yyyy-MM-dd"), detail("expirationDate"))
        Assert.Equal("New", Scalar("SELECT newOrRenewal FROM membership_Table WHERE personID = @p0 AND rectype = 'Master'", ann))
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipIsAddedEditedAndDeletedFromThePeopleList()
        NewMembershipType("Individual")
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
        Click(memberships.BtnSave)
        CloseAllForms()

        home = LogInHome()
        home.MembershipsToolStripMenuItem1.PerformClick()
        Dim query = OpenForm(Of Frm1MembershipQuery)()
        Click(query.lblGo)
        Assert.Equal(1, query.DgvPeople.Rows.Count)
        Assert.Equal("Archer", query.DgvPeople(2, 0).Value)
        Assert.Equal("There are 1 current members", query.lblResults.Text)

        query.rbNeverAMember.Checked = True
        Click(query.lblGo)
        Assert.Equal(1, query.DgvPeople.Rows.Count)
        Assert.Equal("Baker", query.DgvPeople(2, 0).Value)

        ' Comp the current member's renewal, with the notes typed in.
        query.rbCurrentMembers.Checked = True
        Click(query.lblGo)
        query.DgvPeople.Rows(0).Selected = True
        inputBoxAnswer = "Board member"
        inputBoxTimer.Start()
        Click(query.BtnCompSelected)
        inputBoxTimer.Stop()
        If {1, 11, 12}.Contains(Today.Month) Then
            Assert.Equal("Membership(s) comp'ed", query.lblMessage.Text)
            Dim comp = Member(ann).Rows(1)
            Assert.Equal("Board member", comp("notes"))
            Assert.Equal(New Date(If(Today.Month = 12, Today.Year + 1, Today.Year), 12, 31).ToString("yyyy-MM-dd"), comp("expirationDate"))
        Else
            Assert.Equal("Renewals must occur between November and February", query.lblMessage.Text)
        End If
        AssertNoErrorShown()
    End Sub

    <Fact>
    Public Sub MembershipIsFoundEditedAndDeletedFromTheSearch()
        NewMembershipType("Individual")
        Dim home = LogInHome()
        Dim ann = NewPerson("Archer", "Ann")
        NewPerson("Baker", "Bob")
        For Each person In {ann, CStr(Scalar("SELECT MAX(ID) FROM people_Table"))}
            home.BtnMemberships.PerformClick()
            Dim memberships = OpenForm(Of Frm1Memberships)()
            SelectRow(memberships.DgvPeople, "ID", person)
            Click(memberships.BtnSave)
            memberships.Close()
        Next

        home.MembershipsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1MembershipSearch)()
        Assert.Equal(2, search.dgvMembers.Rows.Count)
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
        Click(memberships.BtnSave)
        Assert.Equal("You must select a PCO", memberships.lblMessage.Text)
        SelectRow(memberships.DgvPeople, "ID", ann)
        Click(memberships.BtnSave)
        Assert.Equal("You must indicate the type of membership", memberships.lblMessage.Text)
        memberships.RadioButton5.Checked = True
        memberships.dtpExpirationDate.Value = Today.AddDays(-1)
        Click(memberships.BtnSave)
        Assert.Equal("Error - Received date after Expiration Date", memberships.lblMessage.Text)
        memberships.dtpExpirationDate.Value = Today.AddYears(1)
        Click(memberships.BtnSave)
        memberships = OpenForm(Of Frm1Memberships)()
        SelectRow(memberships.DgvPeople, "ID", ann)
        memberships.RadioButton5.Checked = True
        memberships.dtpExpirationDate.Value = Today.AddYears(1)
        Click(memberships.BtnSave)
        Assert.Equal("Membership record already exists", memberships.lblMessage.Text)

        home.MembershipsToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1MembershipSearch)()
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

End Class
