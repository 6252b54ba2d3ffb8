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

    ''' <summary>Clicks a control the way a user does; the screens use PictureBoxes as buttons too.</summary>
    Friend Shared Sub ClickOn(ctl As Control)
        If TypeOf ctl Is Button Then
            DirectCast(ctl, Button).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
        End If
        Pump()
    End Sub

    ''' <summary>Adds a PCO from Home's People screen through Frm1Person and returns its ID.</summary>
    Friend Shared Function AddPerson(lastName As String, firstName As String, Optional email As String = "") As Long
        Dim home = OpenForm(Of Frm1Home)()
        If home Is Nothing Then home = LogInHome()
        home.BtnPCOs.PerformClick()
        Dim people = OpenForm(Of Frm1People)()
        ClickOn(people.BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxLastName.Text = lastName
        person.TxtboxFirstName.Text = firstName
        person.TxtboxStreet.Text = "1 Elm St"
        person.TxtboxCity.Text = "Springfield"
        person.TxtboxState.Text = "IL"
        person.TxtboxZip.Text = "62701"
        person.TxtboxEmail.Text = email
        person.BtnSave.PerformClick()
        Pump()
        Return CLng(Scalar("SELECT ID FROM people_Table WHERE lastName = @p0", lastName))
    End Function

    Friend Shared Sub SelectRow(grid As DataGridView, column As String, value As Object)
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(column).Value) = CStr(value) Then row.Selected = True
        Next
    End Sub

    <Fact>
    Public Sub AddPersonFromPeopleShowsThemInTheList()
        Dim id = AddPerson("Baker", "Ann")
        Dim row = Query("SELECT firstName, street, mailList, entityType, enteredBy FROM people_Table WHERE ID = @p0", id).Rows(0)
        Assert.Equal("Ann", row("firstName"))
        Assert.Equal("1 Elm St", row("street"))
        Assert.Equal(True, row("mailList"))
        Assert.Equal("Person", row("entityType"))
        Assert.Equal("admin", row("enteredBy"))
        Dim people = OpenForm(Of Frm1People)()
        Assert.Equal("Baker, Ann added", people.lblMessage.Text)
        Assert.Contains(people.DgvPeople.Rows.Cast(Of DataGridViewRow)(), Function(r) CLng(r.Cells("ID").Value) = id)
        Assert.Null(OpenForm(Of Frm1Person)())
    End Sub

    <Fact>
    Public Sub EditPersonFromPeopleSavesTheChangesAndTheAnimalsLocation()
        Dim id = AddPerson("Baker", "Ann")
        Query("INSERT INTO animals_Table (rescueID, personID, location) VALUES (1, @p0, 'Baker, Ann')", id)
        Dim people = OpenForm(Of Frm1People)()
        SelectRow(people.DgvPeople, "ID", id)
        ClickOn(people.BtnEdit)
        Dim person = OpenForm(Of Frm1Person)()
        Assert.Equal("Baker", person.TxtboxLastName.Text)
        Assert.Equal("Springfield", person.TxtboxCity.Text)
        person.TxtboxLastName.Text = "Cole"
        person.chkboxMailList.Checked = False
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
        LogInHome().BtnPCOs.PerformClick()
        ClickOn(OpenForm(Of Frm1People)().BtnAddNew)
        Dim person = OpenForm(Of Frm1Person)()
        person.TxtboxFirstName.Text = "Ann"
        person.BtnSave.PerformClick()
        Assert.Equal("You must enter a last name or company name", person.lblMessage.Text)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM people_Table WHERE firstName = 'Ann'")))
    End Sub

End Class
