''' <summary>
''' An animal's health records: health history and notes, SOAPs, meds given, prescriptions with
''' their med reminders, the health search and the health query.
''' </summary>
Public Class HealthTests

    ''' <summary>
    ''' Each test gets a new instance and so a FreshDatabase. Every test then logs in and adds its
    ''' animals itself.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    <Fact>
    Public Sub HealthHistoryOpensANoteWhichIsEditedAndSaved()
        LogInHome()
        ' AddAnimal returns the animals_Table ID, which is the value the screens' grids and
        ' g_animalID use.
        Dim rex = AddAnimal("Rex")
        AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        Dim noteID = AddHealthRecord(rex, "Note", "", "Complete", notes:="Limps a little")
        ' Both of Rex's records are listed. The ID column is hidden, yet SelectRow can still pick
        ' a row by it.
        Dim history = OpenForAnimal(Of Frm1HealthHistory)("Health History*", rex)
        Assert.Equal(2, history.dgvIndividualHealthEntries.Rows.Count)
        Assert.False(history.dgvIndividualHealthEntries.Columns("ID").Visible)
        Assert.False(MessageShown("Error occurred"))

        SelectRow(history.dgvIndividualHealthEntries, "ID", noteID)
        ' Edit on a Note row opens Frm1HealthNote filled with that record's notes.
        Press(history.BtnEdit)
        Dim note = OpenForm(Of Frm1HealthNote)()
        Assert.Equal("Limps a little", note.TxtboxNotes.Text)
        note.TxtboxNotes.Text = "Walks well again"
        Press(note.BtnSave)

        Assert.Equal("Walks well again", Scalar("SELECT notes FROM animalHealth_Table WHERE ID = @p0", noteID))
        ' The history screen's message joins the animal's name with the action taken.
        Assert.Equal("Rex Health note modified", OpenForm(Of Frm1HealthHistory)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub HealthHistoryDeletesAVaccinationWithItsReminder()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim vaccinationID = AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        ' This Pending row, with reminder 1 and recordIDForReminder pointing at the completed
        ' vaccination, is that vaccination's reminder. Deleting the vaccination removes it too,
        ' which leaves the table empty.
        AddHealthRecord(rex, "Vaccination", "Rabies", "Pending", reminder:=1, dueDate:=Today.AddYears(1), recordIDForReminder:=vaccinationID)
        Dim history = OpenForAnimal(Of Frm1HealthHistory)("Health History*", rex)

        SelectRow(history.dgvIndividualHealthEntries, "ID", vaccinationID)
        Press(history.BtnDelete)

        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM animalHealth_Table"))
        Assert.Contains("related reminder records deleted", OpenForm(Of Frm1HealthHistory)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub SoapAddedFromSoapsIsSavedForTheAnimal()
        ' The clinic name is set on users_Table row 1 before logging in, and the SOAP saved later
        ' carries that clinic.
        Query("UPDATE users_Table SET clinicName = 'Oak Vets' WHERE ID = 1")
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim soaps = OpenForAnimal(Of Frm1SOAPs)("SOAPs*", rex)
        Press(soaps.BtnAddNewSOAP)
        Dim soap = OpenForm(Of Frm1SOAP)()
        FillSoap(soap)
        soap.TxtboxWeight.Text = "31"
        Press(soap.BtnSave)

        ' The saved row gets type SOAP and status Complete, copies the animal's ID and name, and
        ' stores the weight typed as "31" as the number 31.
        Dim row = Query("SELECT animalID, animalName, type, status, weight, soapPlan, clinic FROM animalHealth_Table").Rows(0)
        Assert.Equal(rex, row("animalID"))
        Assert.Equal("Oak Vets", row("clinic"))
        Assert.Equal("Rex", row("animalName"))
        Assert.Equal("SOAP", row("type"))
        Assert.Equal("Complete", row("status"))
        Assert.Equal(31.0, row("weight"))
        soaps = OpenForm(Of Frm1SOAPs)()
        Assert.Equal("SOAP Saved", soaps.lblMessage.Text)
        Assert.Equal(1, soaps.dgvSOAPs.Rows.Count)
        ' The soapPlan column of the SOAPs grid is headed "Plan".
        Assert.Equal("Plan", soaps.dgvSOAPs.Columns("soapPlan").HeaderText)
        Assert.False(MessageShown("Error occurred"))
    End Sub

    <Fact>
    Public Sub SoapEditedFromSoapsIsModifiedAndShowsItsWeightHistory()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim soapID = AddHealthRecord(rex, "SOAP", "", "Complete")
        Query("UPDATE animalHealth_Table SET subjective='s', objective='o', assessment='a', soapPlan='rest', weight=30 WHERE ID=@p0", soapID)
        ' The last screen opened from Home decides nothing: Edit opens the SOAP.
        g_navChoice = "Frm1Attachments"
        Dim soaps = OpenForAnimal(Of Frm1SOAPs)("SOAPs*", rex)
        SelectRow(soaps.dgvSOAPs, "ID", soapID)
        Press(soaps.BtnEdit)

        Dim soap = OpenForm(Of Frm1SOAP)()
        Assert.Equal("rest", soap.TxtboxPlan.Text)
        Press(soap.BtnWeightHistory)
        ' The weight history reports the stored weight of 30 with the unit lbs in a message box.
        Assert.True(MessageShown("30 lbs"))
        soap.TxtboxPlan.Text = "rest and fluids"
        Press(soap.BtnSave)

        Assert.Equal("rest and fluids", Scalar("SELECT soapPlan FROM animalHealth_Table WHERE ID=@p0", soapID))
        Assert.Equal("SOAP Modified", OpenForm(Of Frm1SOAPs)().lblMessage.Text)
        ' No Frm1Attachments opens, even though g_navChoice names it.
        Assert.Null(OpenForm(Of Frm1Attachments)())
    End Sub

    <Fact>
    Public Sub SoapDeletedFromSoapsIsGone()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim soapID = AddHealthRecord(rex, "SOAP", "", "Complete")
        Dim soaps = OpenForAnimal(Of Frm1SOAPs)("SOAPs*", rex)
        SelectRow(soaps.dgvSOAPs, "ID", soapID)
        ' Delete asks for confirmation, so the recorded answer is set to Yes first. The SOAP row
        ' is then removed.
        MessageBoxAnswer = DialogResult.Yes
        Press(soaps.BtnDelete)

        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM animalHealth_Table"))
        Assert.Equal("SOAP deleted", OpenForm(Of Frm1SOAPs)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub PrescribingFromASoapSavesBothAndNamesThePrescriptionInThePlan()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim soaps = OpenForAnimal(Of Frm1SOAPs)("SOAPs*", rex)
        Press(soaps.BtnAddNewSOAP)
        Dim soap = OpenForm(Of Frm1SOAP)()
        FillSoap(soap)
        ' cmdMeds saves the SOAP before the prescription screen opens. That is why the SOAP's ID
        ' can be read here and linked from the prescription's SOAPRecordID.
        Press(soap.cmdMeds)

        Dim soapID = Scalar("SELECT ID FROM animalHealth_Table WHERE type='SOAP'")
        Dim prescription = OpenForm(Of Frm1Prescription)()
        prescription.chkboxOtherMed.Checked = True
        prescription.TxtboxOtherMed.Text = "Amoxicillin"
        prescription.TxtboxDosage.Text = "50 mg"
        prescription.numUpDwnTimesPerDay.Value = 2
        prescription.numUpDwnDuration.Value = 3
        prescription.lstboxTimeFactor.SelectedItem = "Days"
        ' Worked numbers: 2 times a day for 3 Days gives 6 unadministered med reminders named for
        ' Rex. Two of them are due today, so the first day's doses start today.
        Press(prescription.BtnSave)

        Dim row = Query("SELECT ID, SOAPRecordID, kind, animalID FROM animalHealth_Table WHERE type='Prescription'").Rows(0)
        Assert.Equal(soapID, row("SOAPRecordID"))
        Assert.Equal("Amoxicillin - 50 mg", row("kind"))
        Assert.Equal(rex, row("animalID"))
        Assert.Equal(6L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE prescriptionRecordNo=@p0 AND administered=0 AND animalName='Rex'", row("ID")))
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE dueDate=@p0", Today.ToString("yyyy-MM-dd")))
        ' The SOAP's plan ends with the prescription's "medicine - dosage" text, and the
        ' prescription screen closes after saving.
        Assert.EndsWith("Prescription: Amoxicillin - 50 mg", CStr(Scalar("SELECT soapPlan FROM animalHealth_Table WHERE ID=@p0", soapID)))
        Assert.Null(OpenForm(Of Frm1Prescription)())
    End Sub

    <Fact>
    Public Sub PrescriptionAddedFromPrescriptionsIsViewedAndDeletedWithItsReminders()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        ' The medicine is saved for rescue 1 with monthlyMed set, so the prescription screen lists
        ' it.
        Query("INSERT INTO medicines_Table (rescueID, medicineName, monthlyMed) VALUES (1, 'Heartgard', 1)")
        Dim list = OpenForAnimal(Of Frm1Prescriptions)("Prescriptions*", rex)
        Press(list.BtnAddNewEvent)
        Dim prescription = OpenForm(Of Frm1Prescription)()
        prescription.lstboxMedicines.SelectedItem = "Heartgard"
        prescription.TxtboxDosage.Text = "1 chew"
        prescription.TxtboxNotes.Text = "With food"
        ' A duration of 3 Months for a monthly medicine gives 3 reminders, one per month, each
        ' flagged monthlyMed.
        prescription.numUpDwnDuration.Value = 3
        prescription.lstboxTimeFactor.SelectedItem = "Months"
        Press(prescription.BtnSave)

        ' A monthly medicine is due once a month.
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE monthlyMed=1 AND administered=0"))
        list = OpenForm(Of Frm1Prescriptions)()
        Assert.Equal("Prescription saved", list.lblMessage.Text)
        Assert.Equal(1, list.dgvPrescriptions.Rows.Count)

        list.dgvPrescriptions.Rows(0).Selected = True
        Press(list.BtnEdit)
        Dim view = OpenForm(Of Frm1ViewPrescription)()
        ' The view shows the medicine and dosage as "name - dosage", the same form used for a
        ' prescription's kind.
        Assert.Equal("Heartgard - 1 chew", view.lblPrescriptionDetails.Text)
        Assert.Contains("With food", view.lblNotes.Text)
        ' Deleting from the view removes the prescription and every med reminder made for it.
        Press(view.BtnDelete)

        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM animalHealth_Table"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM meds_Table"))
        Assert.Equal("Prescription and Med Reminders Deleted", OpenForm(Of Frm1Prescriptions)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub MedGivenIsRecordedFromMeds()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Query("INSERT INTO medicines_Table (rescueID, medicineName, monthlyMed) VALUES (1, 'Carprofen', 0)")
        Dim meds = OpenForAnimal(Of Frm1Meds)("Meds*", rex)
        Press(meds.BtnAddNew)
        Dim given = OpenForm(Of Frm1MedGiven)()
        ' Other Med ticked after a saved medicine stays ticked; picking a saved one again unticks it.
        given.lstboxMedicines.SelectedItem = "Carprofen"
        given.chkboxOtherMed.Checked = True
        Assert.True(given.chkboxOtherMed.Checked)
        given.lstboxMedicines.SelectedItem = "Carprofen"
        given.TxtboxDosage.Text = "25 mg"
        given.TxtboxAdministeredBy.Text = "Sam"
        ' The med given is saved under the medicine chosen from the list, with Other Med no longer
        ' ticked.
        Press(given.BtnSave)

        Dim row = Query("SELECT medicineName, administered, animalID, animalName, dateAdministered FROM meds_Table").Rows(0)
        Assert.Equal("Carprofen", row("medicineName"))
        ' A med given is stored as administered for the selected animal, and its date given
        ' defaults to today.
        Assert.Equal(True, row("administered"))
        Assert.Equal(rex, row("animalID"))
        Assert.Equal("Rex", row("animalName"))
        Assert.Equal(Today.ToString("yyyy-MM-dd"), row("dateAdministered"))
        ' Frm1Meds comes back listing it (its Load clears the message).
        Assert.Equal(1, OpenForm(Of Frm1Meds)().dgvMeds.Rows.Count)
    End Sub

    <Fact>
    Public Sub MedGivenEditedFromMedsKeepsItsDate()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Query("INSERT INTO meds_Table (rescueID, animalID, animalName, medicineName, thisDosageAndPrescription, notes, administered, dateAdministered, administeredBy) VALUES (1, @p0, 'Rex', 'Carprofen', '25 mg', '', 1, '2024-05-01', 'Sam')", rex)
        Dim meds = OpenForAnimal(Of Frm1Meds)("Meds*", rex)
        meds.dgvMeds.Rows(0).Selected = True
        Press(meds.BtnEdit)
        Dim given = OpenForm(Of Frm1MedGiven)()
        ' The stored date text '2024-05-01' is loaded into the date picker.
        Assert.Equal(#5/1/2024#, given.dtpDateGiven.Value.Date)
        ' A changed Other Med name is an unsaved change; Cancel keeps the screen.
        given.TxtboxOtherMed.Text = "Carprofen 100"
        MessageBoxAnswer = DialogResult.Cancel
        ' Close with unsaved changes asks about saving, and Cancel leaves the same form open for
        ' the save below.
        Press(given.BtnClose)
        Assert.True(MessageShown("save your changes"))
        given.TxtboxOtherMed.Text = "Carprofen"
        given.TxtboxDosage.Text = "30 mg"
        Press(given.BtnSave)

        Dim row = Query("SELECT thisDosageAndPrescription, dateAdministered FROM meds_Table").Rows(0)
        Assert.Equal("30 mg", row("thisDosageAndPrescription"))
        ' The edited dosage is saved, but the date given stays at the original day and is not
        ' reset to today.
        Assert.Equal("2024-05-01", row("dateAdministered"))
        Assert.Equal("30 mg", OpenForm(Of Frm1Meds)().dgvMeds.Rows(0).Cells("thisDosageAndPrescription").Value)
    End Sub

    <Fact>
    Public Sub MedGivenIsDeletedFromMeds()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Query("INSERT INTO meds_Table (rescueID, animalID, animalName, medicineName, thisDosageAndPrescription, notes, administered, dateAdministered, administeredBy) VALUES (1, @p0, 'Rex', 'Carprofen', '25 mg', '', 1, '2024-05-01', 'Sam')", rex)
        Dim meds = OpenForAnimal(Of Frm1Meds)("Meds*", rex)
        meds.dgvMeds.Rows(0).Selected = True
        ' Delete asks for confirmation, so the answer is set to Yes first. The meds list then
        ' comes back empty.
        MessageBoxAnswer = DialogResult.Yes
        Press(meds.BtnDelete)

        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM meds_Table"))
        Assert.Equal(0, OpenForm(Of Frm1Meds)().dgvMeds.Rows.Count)
    End Sub

    <Fact>
    Public Sub MedsDueAreMarkedGivenFromMeds()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        ' There are two reminders, one due today and one due tomorrow. The reminders view lists
        ' both.
        AddMedReminder(rex, Today)
        AddMedReminder(rex, Today.AddDays(1))
        Dim meds = OpenForAnimal(Of Frm1Meds)("Meds*", rex)
        meds.rbReminders.Checked = True
        Assert.Equal(2, meds.dgvMeds.Rows.Count)
        ' Row 0 is today's reminder, as the count of administered rows due today shows. Ticking
        ' its Given cell and saving marks only that reminder as given.
        meds.dgvMeds.Rows(0).Cells("Given").Value = True
        Press(meds.BtnSave)

        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM meds_Table WHERE administered=1 AND dueDate=@p0", Today.ToString("yyyy-MM-dd")))
        Assert.Equal(1, OpenForm(Of Frm1Meds)().dgvMeds.Rows.Count)
    End Sub

    <Fact>
    Public Sub HealthSearchFromHomeFindsAnEntryAndOpensIt()
        Dim home = LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim bella = AddAnimal("Bella")
        Dim rexVaccination = AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        AddHealthRecord(bella, "Vaccination", "Rabies", "Complete")
        home.AnimalHealthToolStripMenuItem.PerformClick()
        Dim search = OpenForm(Of Frm1HealthSearch)()
        ' The search opens listing every health entry, one for each animal here.
        Assert.Equal(2, search.dgvHealthEntries.Rows.Count)

        ' Typing in the name box filters the grid without any button press, and "Re" keeps only
        ' Rex's entry.
        search.TxtboxName.Text = "Re"
        Assert.Equal(1, search.dgvHealthEntries.Rows.Count)
        search.dgvHealthEntries.Rows(0).Selected = True
        Press(search.BtnEdit)
        Dim vaccination = OpenForm(Of Frm1SingleVaccination)()
        Assert.Equal("Rabies", vaccination.cmbboxKind.Text)
        ' Opening the entry makes the record's animal the current one in g_animalID.
        Assert.Equal(rex, g_animalID)
        vaccination.TxtboxNotes.Text = "Left shoulder"
        Press(vaccination.BtnSave)

        Assert.Equal("Left shoulder", Scalar("SELECT notes FROM animalHealth_Table WHERE ID=@p0", rexVaccination))
        ' After the save, the search screen shows the result message.
        Assert.Equal("Vaccination modified", OpenForm(Of Frm1HealthSearch)().lblMessage.Text)
    End Sub

    <Fact>
    Public Sub HealthQueryFromHomeListsRecordsOfATypeAndComesBackAsItWas()
        Dim home = LogInHome()
        Dim rex = AddAnimal("Rex")
        ' Tom is a cat and Rex is a dog, so the Dogs filter separates their vaccinations.
        Dim tom = AddAnimal("Tom", "Cat")
        AddHealthRecord(rex, "Vaccination", "Rabies", "Complete")
        AddHealthRecord(tom, "Vaccination", "FVRCP", "Complete")
        AddHealthRecord(rex, "Procedure", "Dental", "Complete")
        home.AnimalHealthToolStripMenuItem2.PerformClick()
        Dim query = OpenForm(Of Frm1HealthQuery)()
        query.rbVaccination.Checked = True
        ' Vaccinations for Dogs leaves 1 record: Tom's FVRCP is left out by animal type, and Rex's
        ' Dental by record type.
        query.CmbboxAnimalTypes.SelectedItem = "Dogs"
        Press(query.BtnGo)
        Assert.Equal(1, query.dgvHealthRecords.Rows.Count)
        Assert.StartsWith("There were 1 Vaccination records for Dogs", query.lblResults.Text)

        query.dgvHealthRecords.Rows(0).Selected = True
        Press(query.BtnEdit)
        ' Saving a vaccination opened from the query returns to the query with its radio choice
        ' kept and its results shown again.
        Press(OpenForm(Of Frm1SingleVaccination)().BtnSave)

        query = OpenForm(Of Frm1HealthQuery)()
        Assert.Equal("Vaccination modified", query.lblMessage.Text)
        Assert.True(query.rbVaccination.Checked)
        Assert.Equal(1, query.dgvHealthRecords.Rows.Count)
    End Sub

    <Fact>
    Public Sub HealthSavesCheckTheirFields()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        Dim soaps = OpenForAnimal(Of Frm1SOAPs)("SOAPs*", rex)
        Press(soaps.BtnAddNewSOAP)
        Dim soap = OpenForm(Of Frm1SOAP)()
        ' An empty SOAP is refused, with Subjective reported first.
        Press(soap.BtnSave)
        Assert.Equal("Subjective is required", soap.lblMessage.Text)
        soap.Close()

        Dim meds = OpenForAnimal(Of Frm1Meds)("Meds*", rex)
        meds.rbReminders.Checked = True
        ' Saving reminders with no Given box ticked is refused. Add New is also refused while
        ' reminders are shown, because reminders come from prescriptions.
        Press(meds.BtnSave)
        Assert.Equal("You must check at least one 'Given' check box", meds.lblMessage.Text)
        Press(meds.BtnAddNew)
        Assert.Equal("Set med reminders thru prescriptions", meds.lblMessage.Text)
        ' After switching to meds given, Add New opens the med given form.
        meds.rbMedsGiven.Checked = True
        Press(meds.BtnAddNew)
        Dim given = OpenForm(Of Frm1MedGiven)()
        given.chkboxOtherMed.Checked = True
        given.TxtboxOtherMed.Text = "Carprofen"
        given.TxtboxDosage.Text = "25 mg"
        Press(given.BtnSave)
        ' With the medicine and dosage filled in, the missing Administered By is what blocks the
        ' save.
        Assert.Equal("Administered By is required", given.lblMessage.Text)

        Dim list = OpenForAnimal(Of Frm1Prescriptions)("Prescriptions*", rex)
        Press(list.BtnAddNewEvent)
        Dim prescription = OpenForm(Of Frm1Prescription)()
        ' The prescription checks run in a fixed order: medicine, then dosage, then time
        ' increment. Each message appears only once the fields before it are filled.
        Press(prescription.BtnSave)
        Assert.Equal("Medicine is required", prescription.lblMessage.Text)
        prescription.chkboxOtherMed.Checked = True
        prescription.TxtboxOtherMed.Text = "Amoxicillin"
        Press(prescription.BtnSave)
        Assert.Equal("Dosage is required", prescription.lblMessage.Text)
        prescription.TxtboxDosage.Text = "50 mg"
        prescription.numUpDwnDuration.Value = 5
        Press(prescription.BtnSave)
        Assert.Equal("You must indicate a time increment", prescription.lblMessage.Text)
        ' None of the refused saves wrote a health row or a med reminder.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM animalHealth_Table"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM meds_Table"))
    End Sub

    <Fact>
    Public Sub OnlyOneEntryOpensAtATimeAndPrescriptionsAreNotEdited()
        LogInHome()
        Dim rex = AddAnimal("Rex")
        ' The prescription row is made with SQL, so no med reminders belong to it.
        Dim prescriptionID = AddHealthRecord(rex, "Prescription", "Amoxicillin - 50 mg", "Complete")
        Dim list = OpenForAnimal(Of Frm1Prescriptions)("Prescriptions*", rex)
        list.dgvPrescriptions.Rows(0).Selected = True
        Press(list.BtnEdit)
        Dim view = OpenForm(Of Frm1ViewPrescription)()
        Press(view.BtnEdit)
        ' Edit on a prescription view is refused with a message, and the record stays in place.
        Assert.Equal("Prescriptions cannot be edited, they can only be deleted", view.lblMessage.Text)
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM animalHealth_Table WHERE ID=@p0", prescriptionID))
    End Sub

    ''' <summary>
    ''' Fills the four SOAP text fields, so a save gets past the required-field checks.
    ''' </summary>
    Private Sub FillSoap(soap As Frm1SOAP)
        soap.TxtboxSubjective.Text = "Not eating"
        soap.TxtboxObjective.Text = "Temperature 39.5"
        soap.TxtboxAssessment.Text = "Infection"
        soap.TxtboxPlan.Text = "Antibiotics"
    End Sub

End Class

''' <summary>
''' What the health and reminder tests share: animals and health rows made with SQL, and the globals
''' Frm1Animals sets before it opens a screen for the selected animal.
''' </summary>
Friend Module HealthTestData

    ''' <summary>Adds an available animal of the seed's rescue (person 1) and returns its ID.</summary>
    Function AddAnimal(name As String, Optional animal As String = "Dog") As Long
        ' The row is inserted with fixed values: rescue 1, owner person 1, available, and animalID
        ' 1 for every animal. The ID returned is the highest animals_Table ID, meaning the row
        ' just inserted.
        Query("INSERT INTO animals_Table (rescueID, rescueAcronym, dateEntered, enteredBy, animalID, animal, litter, animalName, breed, color, gender, spayedOrNeutered, available, flag, personID) " &
              "VALUES (1, 'DEMO', '2024-01-01 00:00:00', 'admin', 1, @p0, 0, @p1, 'Mixed', '', 'Male', 0, 1, 0, 1)", animal, name)
        Return CLng(Scalar("SELECT MAX(ID) FROM animals_Table"))
    End Function

    Function AddHealthRecord(animalID As Long, type As String, kind As String, status As String,
                             Optional reminder As Integer = 0, Optional dueDate As Date = #1/1/1900#,
                             Optional recordIDForReminder As Long = 0, Optional notes As String = "") As Long
        ' Complete records get today as their action date, and all other statuses get 1900-01-01.
        ' The default due date formats to the same 1900-01-01.
        Dim actionDate As String = If(status = "Complete", Today.ToString("yyyy-MM-dd"), "1900-01-01")
        ' INSERT ... SELECT copies the animal's ID and name from animals_Table, so it inserts
        ' nothing when no animal has that ID.
        Query("INSERT INTO animalHealth_Table (rescueID, rescueAcronym, animalID, animalName, type, kind, status, reminder, recordIDForReminder, actionDate, dueDate, veterinarian, clinic, notes) " &
              "SELECT 1, 'DEMO', ID, animalName, @p1, @p2, @p3, @p4, @p5, @p6, @p7, '', '', @p8 FROM animals_Table WHERE ID = @p0",
              animalID, type, kind, status, reminder, recordIDForReminder, actionDate, dueDate.ToString("yyyy-MM-dd"), notes)
        Return CLng(Scalar("SELECT MAX(ID) FROM animalHealth_Table"))
    End Function

    Function AddMedReminder(animalID As Long, dueDate As Date, Optional notes As String = "Give with food") As Long
        ' A reminder is an unadministered Carprofen row with prescriptionRecordNo 0, which ties it
        ' to no prescription. Its due date is stored as yyyy-MM-dd text.
        Query("INSERT INTO meds_Table (rescueID, animalID, animalName, medicineName, dueDate, thisDosageAndPrescription, notes, administered, prescriptionRecordNo) " &
              "SELECT 1, ID, animalName, 'Carprofen', @p1, '25 mg', @p2, 0, 0 FROM animals_Table WHERE ID = @p0", animalID, dueDate.ToString("yyyy-MM-dd"), notes)
        Return CLng(Scalar("SELECT MAX(ID) FROM meds_Table"))
    End Function

    ''' <summary>
    ''' Opens a screen for one animal as a user does: Home's Animals button, the animal's row in
    ''' Frm1Animals, then the item of its action list (e.g. "SOAPs*").
    ''' </summary>
    Function OpenForAnimal(Of T As Form)(item As String, animalID As Long) As T
        ' An open Frm1Animals is reused. If there is none, Home's Animals button opens one.
        Dim animals = OpenForm(Of Frm1Animals)()
        If animals Is Nothing Then
            OpenForm(Of Frm1Home)().BtnAnimals.PerformClick()
            animals = OpenForm(Of Frm1Animals)()
        End If
        ' The animal is selected by its ID before the action list is used, because the screen
        ' picked there opens for the selected animal.
        SelectRow(animals.DgvAnimals, "ID", animalID)
        ' The same item picked twice in a row raises no SelectedIndexChanged.
        animals.CmbboxNav.SelectedIndex = -1
        animals.CmbboxNav.SelectedItem = item
        Return OpenForm(Of T)()
    End Function

End Module
