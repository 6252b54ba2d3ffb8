Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Today's meds, vaccination and procedure reminders, vaccinations, spay/neuter reminders and the
''' two reminder reports, reached from Home as a user reaches them.
''' </summary>
Public Class RemindersTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so FreshDatabase runs before each
    ''' one. The row counts and IDs asserted below therefore depend only on the rows that test adds.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    <Fact>
    Public Sub TodaysMedsFromHomeAreMarkedGivenAndHomeCountsThem()
        ' Three med reminders are stored: two due today and one due tomorrow. Home's button reads
        ' 2, which shows it counts only today's reminders. The grid likewise lists only those two.
        Dim rex = AddAnimal("Rex")
        AddMedReminder(rex, Today)
        AddMedReminder(rex, Today)
        AddMedReminder(rex, Today.AddDays(1))
        Dim home = LogInHome()
        Assert.Equal("Today's Meds - 2", home.BtnTodaysMedsReminders.Text)

        Press(home.BtnTodaysMedsReminders)
        Dim meds = OpenForm(Of Frm1MedReminders)()
        Assert.Equal(2, meds.dgvMedReminders.Rows.Count)
        ' Ticking Given on one row and saving must set administered = 1 on exactly one meds_Table
        ' row. After that, both the save message and the Home count (2 becomes 1) are read from
        ' the Home screen the med screen returns to.
        meds.dgvMedReminders.Rows(0).Cells("Given").Value = True
        Press(meds.BtnSave)

        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE administered = 1"))
        home = OpenForm(Of Frm1Home)()
        Assert.Equal("Med records updated", home.lblMessage.Text)
        Assert.Equal("Today's Meds - 1", home.BtnTodaysMedsReminders.Text)
    End Sub

    <Fact>
    Public Sub MedsMarkedGivenFromTheSearchesScreenReturnThere()
        Dim rex = AddAnimal("Rex")
        AddMedReminder(rex, Today)
        Dim home = LogInHome()
        ' Here the med screen is opened from the searches screen instead of Home. Saving must
        ' return to the screen it came from, so both the absence of a navigation error message and
        ' the message on the searches screen are checked.
        Press(home.BtnSQRs)
        Press(OpenForm(Of Frm1SearchesQueriesReports)().BtnMedReminders)
        Dim meds = OpenForm(Of Frm1MedReminders)()
        meds.dgvMedReminders.Rows(0).Cells("Given").Value = True
        Press(meds.BtnSave)

        Assert.False(MessageShown("Navigation Error"))
        Assert.Equal("Med records updated", OpenForm(Of Frm1SearchesQueriesReports)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub TickedMedReminderIsDeleted()
        Dim rex = AddAnimal("Rex")
        ' keptID is the first reminder added, and the second grid row is ticked for deletion. The
        ' final query expecting keptID as the only remaining ID relies on the grid listing
        ' reminders in the order they were inserted.
        Dim keptID = AddMedReminder(rex, Today)
        AddMedReminder(rex, Today)
        Dim home = LogInHome()
        Press(home.BtnTodaysMedsReminders)
        Dim meds = OpenForm(Of Frm1MedReminders)()
        meds.dgvMedReminders.Rows(1).Cells("Given").Value = True
        ' This scripts the answer to the delete's confirmation prompt, so the delete goes ahead
        ' without a user present.
        MessageBoxAnswer = DialogResult.Yes
        Press(meds.BtnDelete)

        Assert.Equal(keptID, Scalar("SELECT ID FROM meds_Table"))
        Assert.Equal("Today's Meds - 1", OpenForm(Of Frm1Home)().BtnTodaysMedsReminders.Text)
    End Sub

    <Fact>
    Public Sub MedRemindersReportOpensAndRendersItsPages()
        Dim rex = AddAnimal("Rex")
        For i = 1 To 15
            AddMedReminder(rex, Today, "Give with food, then watch for vomiting for an hour; call the vet if it happens twice.")
        Next
        Dim home = LogInHome()
        Press(home.BtnTodaysMedsReminders)
        Press(OpenForm(Of Frm1MedReminders)().BtnPrint)

        Dim report = OpenForm(Of Frm1MedRemindersReport)()
        ' The date part is Today turned into a string by the ordinary VB conversion, so the
        ' expected text follows the current culture's date format.
        Assert.Equal("Med Reminders for " & Today, report.LblDate.Text)
        Assert.False(MessageShown("Error occurred"))
        ' Each reminder takes three lines, so fifteen fill more than one page.
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
        ' A second render of the same document must give the same page count. This means the
        ' report's print handling has to start again from its first reminder each time instead of
        ' continuing from where the previous render stopped.
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
    End Sub

    <Fact>
    Public Sub MedRemindersReportPrintsALastReminderThatDoesNotFitOnANewPage()
        Dim rex = AddAnimal("Rex")
        For i = 1 To 39
            ' There are thirty-nine reminders with empty notes, one more than the first page
            ' holds. The only way to reach two pages is for the last reminder to be printed on a
            ' page of its own.
            AddMedReminder(rex, Today, "")
        Next
        ' This reaches the same report through Home's menu item instead of through the med
        ' reminders screen.
        LogInHome().MedRemindersToolStripMenuItem.PerformClick()
        Dim report = OpenForm(Of Frm1MedRemindersReport)()
        ' Thirty-eight reminders without notes fill the first page.
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
    End Sub

    <Fact>
    Public Sub ReminderListFromHomeShowsWhatHomeCountsAndClearsOne()
        Dim rex = AddAnimal("Rex")
        AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today)
        ' One reminder is due today and the other thirty days out. Home's count of 2 shows that
        ' the vaccinations-and-procedures count is not limited to reminders due today.
        Dim dentalID = AddHealthRecord(rex, "Procedure", "Dental", "Pending", reminder:=1, dueDate:=Today.AddDays(30))
        Dim home = LogInHome()
        Assert.Equal("Vaccinations and Procedures - 2", home.BtnVaccProcReminders.Text)

        Press(home.BtnVaccProcReminders)
        Dim list = OpenForm(Of Frm1ReminderList)()
        Assert.Equal("2 Reminders", list.lblCount.Text)
        ' The row is picked by its ID cell, not its position, so the test does not depend on how
        ' the grid orders the two reminders.
        SelectRow(list.dgvReminders, "ID", dentalID)
        MessageBoxAnswer = DialogResult.Yes
        Press(list.BtnDelete)

        ' Deleting from the reminder list keeps the row in animalHealth_Table and only sets its
        ' status to Cleared. Even so, both the list count and Home's count go from 2 to 1.
        Assert.Equal("Cleared", Scalar("SELECT status FROM animalHealth_Table WHERE ID = @p0", dentalID))
        list = OpenForm(Of Frm1ReminderList)()
        Assert.Equal("Reminder(s) deleted", list.lblMessage.Text)
        Assert.Equal("1 Reminders", list.lblCount.Text)
        Assert.Equal("Vaccinations and Procedures - 1", ReopenHome().BtnVaccProcReminders.Text)
    End Sub

    <Fact>
    Public Sub VaccinationRemindersOfTwoAnimalsAreCompletedTogether()
        Dim rex = AddAnimal("Rex")
        Dim bella = AddAnimal("Bella")
        Dim rexReminder = AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today)
        Dim bellaReminder = AddHealthRecord(bella, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today)
        Dim home = LogInHome()
        Press(home.BtnVaccProcReminders)
        Dim list = OpenForm(Of Frm1ReminderList)()
        ' With both animals' rows selected and the confirmation answered Yes, a single vaccination
        ' screen opens, prefilled with the shared kind. Saving it once must complete both
        ' reminders.
        list.dgvReminders.Rows(0).Selected = True
        list.dgvReminders.Rows(1).Selected = True
        MessageBoxAnswer = DialogResult.Yes
        Press(list.BtnCompleteReminder)

        Dim vaccination = OpenForm(Of Frm1SingleVaccination)()
        Assert.Equal("Rabies", vaccination.cmbboxKind.Text)
        vaccination.TxtboxVet.Text = "Dr. Lee"
        Press(vaccination.BtnSave)

        ' Dates are stored as yyyy-MM-dd text, so Today is formatted that way for the comparison.
        ' The expected count of 2 confirms that the veterinarian and action date entered once were
        ' written to both rows.
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM animalHealth_Table WHERE status = 'Complete' AND veterinarian = 'Dr. Lee' AND actionDate = @p0", Today.ToString("yyyy-MM-dd")))
        list = OpenForm(Of Frm1ReminderList)()
        Assert.Equal("Vaccination reminders completed", list.lblMessage.Text)
        Assert.Equal("0 Reminders", list.lblCount.Text)
    End Sub

    <Fact>
    Public Sub ProcedureReminderIsCompletedFromTheReminderList()
        Dim rex = AddAnimal("Rex")
        Dim reminderID = AddHealthRecord(rex, "Procedure", "Dental", "Pending", reminder:=1, dueDate:=Today)
        Dim home = LogInHome()
        Press(home.BtnVaccProcReminders)
        Dim list = OpenForm(Of Frm1ReminderList)()
        list.dgvReminders.Rows(0).Selected = True
        Press(list.BtnCompleteReminder)

        Dim procedure = OpenForm(Of Frm1SingleProcedure)()
        Assert.Equal("Dental", procedure.cmbboxKind.Text)
        procedure.TxtboxResults.Text = "Two teeth pulled"
        Press(procedure.BtnSave)

        ' The query is by the reminder's own ID, so completing a procedure updates that row in
        ' place rather than inserting a separate record.
        Dim row = Query("SELECT status, results, kind FROM animalHealth_Table WHERE ID = @p0", reminderID).Rows(0)
        Assert.Equal("Complete", row("status"))
        Assert.Equal("Two teeth pulled", row("results"))
        Assert.Equal("Procedure reminder completed", OpenForm(Of Frm1ReminderList)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub MedicineReminderOpensTheAnimalsMeds()
        Dim rex = AddAnimal("Rex")
        ' A Medicine-type reminder is completed differently: completing it opens the animal's meds
        ' screen, not a single-record screen.
        AddHealthRecord(rex, "Medicine", "Carprofen", "Pending", reminder:=1, dueDate:=Today)
        Dim home = LogInHome()
        Press(home.BtnVaccProcReminders)
        Dim list = OpenForm(Of Frm1ReminderList)()
        list.dgvReminders.Rows(0).Selected = True
        Press(list.BtnCompleteReminder)

        Assert.NotNull(OpenForm(Of Frm1Meds)())
        Assert.False(MessageShown("Navigation Error"))
    End Sub

    <Fact>
    Public Sub ReminderReportOpensFromTheListAndRendersItsPages()
        Dim rex = AddAnimal("Rex")
        For i = 1 To 60
            ' i Mod 20 spreads the sixty due dates over today through nineteen days ahead. For
            ' example, i = 20, 40 and 60 all give 0, so each day gets three reminders.
            AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today.AddDays(i Mod 20))
        Next
        Dim home = LogInHome()
        Press(home.BtnVaccProcReminders)
        Press(OpenForm(Of Frm1ReminderList)().BtnReminderList)

        Dim report = OpenForm(Of Frm1ReminderReport)()
        Assert.False(MessageShown("Error occurred"))
        ' The closer is armed before the click, so its timer is already running when the preview
        ' dialog appears. It has to be armed again for the second preview, because each call
        ' replaces the timer.
        ClosePrintPreviewSoon()
        Press(report.BtnPrintPreview)
        ' Sixty lines 15 apart need a second page.
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
        ' Switching to the all-reminders option must still render two pages from the same sixty
        ' pending reminders.
        report.rbAll.Checked = True
        ClosePrintPreviewSoon()
        Press(report.BtnPrintPreview)
        Assert.Equal(2, RenderPages(report.dlgPrintPreview.Document))
    End Sub

    <Fact>
    Public Sub VaccinationIsAddedFromVaccinations()
        Dim home = LogInHome()
        Dim rex = AddAnimal("Rex")
        ' The vaccine catalogue row is inserted directly. Choosing the first kind then fills the
        ' manufacturer from that row, and saving copies its serial number and expiration date into
        ' the new health record, as the assertions that follow check.
        Query("INSERT INTO vaccines_Table (rescueID, active, kind, animal, vaccineManufacturer, vaccineSerialNumber, expirationDate) VALUES (1, 1, 'Rabies', 'Dogs', 'Acme', 'S-1', '2030-01-01')")
        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        Press(vaccinations.BtnAddNew)
        Dim vaccination = OpenForm(Of Frm1Vaccination)()
        vaccination.cmbboxKind.SelectedIndex = 0
        Assert.Equal("Acme", vaccination.TxtboxManufacturer.Text)
        Press(vaccination.BtnSave)

        Dim row = Query("SELECT animalID, type, status, kind, vaccineSerialNumber, vaccineExpirationDate FROM animalHealth_Table").Rows(0)
        Assert.Equal(rex, row("animalID"))
        Assert.Equal("Complete", row("status"))
        Assert.Equal("Rabies", row("kind"))
        Assert.Equal("S-1", row("vaccineSerialNumber"))
        Assert.Equal("2030-01-01", row("vaccineExpirationDate"))
        vaccinations = OpenForm(Of Frm1Vaccinations)()
        Assert.Equal("Vaccination saved", vaccinations.lblMessage.Text)
        Assert.Equal(1, vaccinations.dgvVaccinations.Rows.Count)
    End Sub

    <Fact>
    Public Sub VaccinationIsEditedFromVaccinations()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim vaccinationID = AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        Assert.False(MessageShown("Error occurred"))
        vaccinations.dgvVaccinations.Rows(0).Selected = True
        Press(vaccinations.BtnEdit)
        Dim vaccination = OpenForm(Of Frm1SingleVaccination)()
        vaccination.TxtboxClinic.Text = "North Clinic"
        Press(vaccination.BtnSave)

        Assert.Equal("North Clinic", Scalar("SELECT clinic FROM animalHealth_Table WHERE ID = @p0", vaccinationID))
        Assert.Equal("Vaccination modified", OpenForm(Of Frm1Vaccinations)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub VaccinationRemindersAreSetThenMovedAndHomeCountsThem()
        Dim home = LogInHome()
        Dim rex = AddAnimal("Rex")
        ' Setting a reminder for a completed vaccination adds a separate Pending row that points
        ' back to it through recordIDForReminder. With an interval of 1 in Years, the due date is
        ' Today.AddYears(1).
        Dim vaccinationID = AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        vaccinations.CmbboxNav.SelectedItem = "Set Reminder(s)"
        Dim reminders = OpenForm(Of Frm1SetVaccReminders)()
        reminders.dgvVaccinations.Rows(0).Selected = True
        reminders.numUpDwnInterval.Value = 1
        reminders.lstboxInterval.SelectedItem = "Years"
        Press(reminders.BtnSave)

        Dim row = Query("SELECT type, kind, status, reminder, dueDate FROM animalHealth_Table WHERE recordIDForReminder = @p0", vaccinationID).Rows(0)
        Assert.Equal("Rabies", row("kind"))
        Assert.Equal("Pending", row("status"))
        ' The reminder column is compared with True, so it reads back as a Boolean, not as the
        ' integer 1.
        Assert.Equal(True, row("reminder"))
        Assert.Equal(Today.AddYears(1).ToString("yyyy-MM-dd"), row("dueDate"))
        vaccinations = OpenForm(Of Frm1Vaccinations)()
        Assert.Equal("Reminder(s) saved", vaccinations.lblMessage.Text)
        Assert.True(vaccinations.rbReminders.Checked)
        Assert.Equal(1, vaccinations.dgvVaccinations.Rows.Count)

        ' Setting it again moves the same reminder.
        vaccinations.rbCompleted.Checked = True
        ' The selection is cleared first: re-selecting the item the combo may still hold would not
        ' change the selection, and so would not open the reminder screen again.
        vaccinations.CmbboxNav.SelectedIndex = -1
        vaccinations.CmbboxNav.SelectedItem = "Set Reminder(s)"
        reminders = OpenForm(Of Frm1SetVaccReminders)()
        reminders.dgvVaccinations.Rows(0).Selected = True
        reminders.numUpDwnInterval.Value = 6
        reminders.lstboxInterval.SelectedItem = "Months"
        Press(reminders.BtnSave)
        ' The second setting, 6 Months, moves the existing reminder to Today.AddMonths(6). The
        ' total of 2 rows (the vaccination plus one reminder) shows that no third row was added.
        Assert.Equal(Today.AddMonths(6).ToString("yyyy-MM-dd"), Scalar("SELECT dueDate FROM animalHealth_Table WHERE recordIDForReminder = @p0", vaccinationID))
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM animalHealth_Table"))

        Assert.Equal("Vaccinations and Procedures - 1", ReopenHome().BtnVaccProcReminders.Text)
    End Sub

    <Fact>
    Public Sub VaccinationReminderIsChangedFromVaccinations()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        ' Only the date is changed on the reminder screen, and the kind Rabies must survive the
        ' save unchanged.
        Dim reminderID = AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today.AddDays(3), notes:="Booster")
        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        vaccinations.rbReminders.Checked = True
        vaccinations.dgvVaccinations.Rows(0).Selected = True
        Press(vaccinations.BtnEdit)
        Dim reminder = OpenForm(Of Frm1SingleVaccReminder)()
        reminder.dtpCompletionDate.Value = Today.AddDays(10)
        Press(reminder.BtnSave)

        Dim row = Query("SELECT kind, dueDate FROM animalHealth_Table WHERE ID = @p0", reminderID).Rows(0)
        Assert.Equal("Rabies", row("kind"))
        Assert.Equal(Today.AddDays(10).ToString("yyyy-MM-dd"), row("dueDate"))
        vaccinations = OpenForm(Of Frm1Vaccinations)()
        Assert.Equal("Reminder(s) modified", vaccinations.lblMessage.Text)
        ' A second edit returns to the reminders too.
        vaccinations.dgvVaccinations.Rows(0).Selected = True
        Press(vaccinations.BtnEdit)
        ' This save makes no changes, yet it must still return to Vaccinations with the reminders
        ' view selected.
        Press(OpenForm(Of Frm1SingleVaccReminder)().BtnSave)
        Assert.True(OpenForm(Of Frm1Vaccinations)().rbReminders.Checked)
    End Sub

    <Fact>
    Public Sub VaccinationReminderIsCompletedFromVaccinations()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim reminderID = AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today)
        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        vaccinations.rbReminders.Checked = True
        vaccinations.dgvVaccinations.Rows(0).Selected = True
        ' Choosing Complete Reminder from the navigation combo opens the vaccination screen.
        ' Saving it as it stands turns the selected Pending row into Complete.
        vaccinations.CmbboxNav.SelectedItem = "Complete Reminder"
        Press(OpenForm(Of Frm1SingleVaccination)().BtnSave)

        Assert.Equal("Complete", Scalar("SELECT status FROM animalHealth_Table WHERE ID = @p0", reminderID))
        vaccinations = OpenForm(Of Frm1Vaccinations)()
        Assert.Equal("Vaccination reminder completed", vaccinations.lblMessage.Text)
        Assert.Equal(1, vaccinations.dgvVaccinations.Rows.Count)
    End Sub

    <Fact>
    Public Sub SpayNeuterRemindersFromHomeMarkAnAnimalAltered()
        Dim rex = AddAnimal("Rex")
        ' Both animals appear on the spay/neuter list as added. Marking one as altered sets
        ' spayedOrNeutered and removes that animal from the list, leaving one row.
        AddAnimal("Bella")
        Dim home = LogInHome()
        Press(home.btnSpayNeuters)
        Dim list = OpenForm(Of Frm1SpayNeuterReminders)()
        Assert.Equal(2, list.dgvSpayNeuters.Rows.Count)
        SelectRow(list.dgvSpayNeuters, "ID", rex)
        MessageBoxAnswer = DialogResult.Yes
        Press(list.BtnAltered)

        Assert.Equal(True, Scalar("SELECT spayedOrNeutered FROM animals_Table WHERE ID = @p0", rex))
        list = OpenForm(Of Frm1SpayNeuterReminders)()
        Assert.Equal("Animal(s) marked as altered", list.lblMessage.Text)
        Assert.Equal(1, list.dgvSpayNeuters.Rows.Count)
    End Sub

    <Fact>
    Public Sub ReminderSavesCheckTheirFields()
        Dim rex = AddAnimal("Rex")
        AddMedReminder(rex, Today.AddDays(1))
        AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today)
        AddHealthRecord(rex, "Procedure", "Dental", "Pending", reminder:=1, dueDate:=Today)
        Dim home = LogInHome()

        Press(home.BtnTodaysMedsReminders)
        Dim meds = OpenForm(Of Frm1MedReminders)()
        ' Moving the date picker to tomorrow shows tomorrow's reminder. Ticking it as given is
        ' then refused, because its date is in the future.
        meds.dtpMedDates.Value = Today.AddDays(1)
        meds.dgvMedReminders.Rows(0).Cells("Given").Value = True
        Press(meds.BtnSave)
        Assert.Equal("Future med cannot be marked as given", meds.lblMessage.Text)
        meds.Close()

        Press(home.BtnVaccProcReminders)
        Dim list = OpenForm(Of Frm1ReminderList)()
        ' The two selected rows are a vaccination and a procedure, which cannot be completed
        ' together.
        list.dgvReminders.Rows(0).Selected = True
        list.dgvReminders.Rows(1).Selected = True
        Press(list.BtnCompleteReminder)
        Assert.Equal("You cannot mix reminder types", list.lblMessage.Text)
        list.Close()

        Dim vaccinations = OpenForAnimal(Of Frm1Vaccinations)("Vaccinations*", rex)
        Press(vaccinations.BtnAddNew)
        Dim vaccination = OpenForm(Of Frm1Vaccination)()
        Press(vaccination.BtnSave)
        Assert.Equal("You must enter the vaccination type", vaccination.lblMessage.Text)
        vaccination.Close()

        vaccinations.CmbboxNav.SelectedItem = "Set Reminder(s)"
        Dim reminders = OpenForm(Of Frm1SetVaccReminders)()
        Press(reminders.BtnSave)
        Assert.Equal("Please select a vaccination", reminders.lblMessage.Text)
        reminders.Close()

        vaccinations.rbReminders.Checked = True
        vaccinations.dgvVaccinations.Rows(0).Selected = True
        Press(vaccinations.BtnEdit)
        Dim reminder = OpenForm(Of Frm1SingleVaccReminder)()
        ' A due date two days in the past is refused. The final two counts confirm that none of
        ' the refused saves in this test wrote anything: no med is marked given and both health
        ' records are still Pending.
        reminder.dtpCompletionDate.Value = Today.AddDays(-2)
        Press(reminder.BtnSave)
        Assert.Equal("Date must be in the future", reminder.lblMessage.Text)

        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE administered = 1"))
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM animalHealth_Table WHERE status = 'Pending'"))
    End Sub

    ''' <summary>
    ''' Renders the report's pages as PrintDocument.Print does, on Letter-sized bitmaps: Mono
    ''' refuses PrintDocument.Print itself on a machine with no printer installed.
    ''' </summary>
    Private Function RenderPages(document As PrintDocument) As Integer
        ' OnPrintPage is protected, so it is found by reflection with the Instance and NonPublic
        ' flags. Invoking it raises the document's PrintPage event, which the report's own handler
        ' draws.
        Dim onPrintPage = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pages As Integer = 0
        Dim morePages As Boolean = True
        ' The loop ends when the handler stops asking for more pages. It also stops at twenty
        ' pages, so a handler that always sets HasMorePages makes the page-count assertion fail
        ' instead of hanging the test.
        Do While morePages AndAlso pages < 20
            ' 850 by 1100 matches a Letter page (8.5 by 11 inches) in the hundredths of an inch
            ' that printing uses. The margin rectangle from 100 to 750 across and 100 to 1000 down
            ' leaves a one-inch margin on every side.
            Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
                Dim args As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New PageSettings())
                onPrintPage.Invoke(document, {args})
                morePages = args.HasMorePages
            End Using
            ' The count includes the last page, the one drawn with HasMorePages false, so a report
            ' that fits on a single page returns 1.
            pages += 1
        Loop
        Return pages
    End Function

    ''' <summary>A new Home, whose Load counts the reminders again.</summary>
    Private Function ReopenHome() As Frm1Home
        Dim home As New Frm1Home
        home.Show()
        ' Pump runs before the form is returned, so the new Home's startup work has finished by
        ' the time the caller reads its button text.
        Pump()
        Return home
    End Function

    ''' <summary>
    ''' Because the field is WithEvents, the Handles clause below follows whichever Timer is
    ''' assigned to it. Assigning a new timer moves the Tick handler to that timer.
    ''' </summary>
    Private WithEvents previewCloser As Timer

    ''' <summary>Closes the print preview dialog the next click opens, as a user would.</summary>
    Private Sub ClosePrintPreviewSoon()
        ' The previous timer, if there is one, is stopped before being replaced. On the first call
        ' the field is Nothing, which the null-conditional operator skips.
        previewCloser?.Stop()
        previewCloser = New Timer With {.Interval = 100}
        previewCloser.Start()
    End Sub

    ' A Close that comes while the dialog is still being shown is lost, so it is repeated while the dialog shows.
    Private Sub previewCloser_Tick(sender As Object, e As EventArgs) Handles previewCloser.Tick
        ' The visible dialogs are copied into a list first, because closing a form changes
        ' Application.OpenForms while it is being enumerated.
        For Each f In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(d) d.Visible).ToList()
            f.Close()
        Next
    End Sub

End Class
