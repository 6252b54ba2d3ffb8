Option Explicit On

Module healthDB

    ''' <summary>
    ''' Inserts one new animalHealth_Table row for any record type, taking rescueID, animalID and
    ''' animalName from the globals g_rescueID, g_animalID and g_animalName rather than from the
    ''' procedure object, so those globals must describe the target animal before the call. Returns
    ''' the result of ExecuteNonQuery, or False if building or running the statement throws.
    ''' </summary>
    Public Function InsertAnimalHealthRecord(procedure As cAnimalHealth) As Boolean
        cultureSpecificDateFormat("USA")

        Dim iReminder As Integer = 0
        ' The reminder column is stored as 1 or 0 because every reminder query in this module
        ' tests reminder = 1; for example reminder True gives 1, which makes the row visible to
        ' GetReminders.
        iReminder = IIf(procedure.reminder.Equals(True), 1, 0)

        Dim sSQL_Insert As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The column list has 34 names and the VALUES list must match it position for
            ' position, so any new column has to be added at the same place in both. rescueID,
            ' animalID, reminder and recordIDForReminder go in as bare numbers, while dateEntered
            ' keeps hours, minutes and seconds, which DgvIndividualHealthEntriesPopulate later
            ' matches exactly.
            sSQL_Insert = "INSERT INTO animalHealth_Table(rescueID, rescueAcronym, dateEntered, enteredBy, sortOrder, SOAPRecordID, animalID, animalName, kind, type, weight, vaccine, lstboxText, reminder, recordIDForReminder, status, actionDate, dueDate, subjective, objective, assessment, SOAPPlan, vaccineManufacturer, vaccineSerialNumber, vaccineExpirationDate, tagNumber, administeredLocation,  administeredDepth, veterinarian, clinic, administeredBy, results, microchipNumber, notes) VALUES (" & g_rescueID & " , " & sqlStr(procedure.rescueAcronym) & " , " & sqlStr(procedure.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(procedure.enteredBy) & " , " & sqlStr(procedure.sortOrder) & " , " & sqlStr(procedure.SOAPRecordID) & " , " & g_animalID & " , " & sqlStr(g_animalName) & " , " & sqlStr(procedure.kind) & " , " & sqlStr(procedure.type) & " , " & sqlStr(procedure.weight) & " , " & sqlStr(procedure.vaccine) & " , " & sqlStr(procedure.lstboxText) & " , " & iReminder & " , " & procedure.recordIDForReminder & " , " & sqlStr(procedure.status) & " , " & sqlStr(procedure.actionDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(procedure.dueDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(procedure.subjective) & " , " & sqlStr(procedure.objective) & " , " & sqlStr(procedure.assessment) & " , " & sqlStr(procedure.soapPlan) & " , " & sqlStr(procedure.vaccineManufacturer) & " , " & sqlStr(procedure.vaccineSerialNumber) & " , " & sqlStr(procedure.vaccineExpirationDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(procedure.tagNumber) & " , " & sqlStr(procedure.administeredLocation) & " , " & sqlStr(procedure.administeredDepth) & " , " & sqlStr(procedure.veterinarian) & " , " & sqlStr(procedure.clinic) & " , " & sqlStr(procedure.administeredBy) & " , " & sqlStr(procedure.results) & " , " & sqlStr(procedure.microchipNumber) & " , " & sqlStr(procedure.notes) & ")"

            bSuccess = ExecuteNonQuery(sSQL_Insert, "")
        Catch ex As Exception
            ' The log entry holds the exception message, the stack trace, the full SQL text and
            ' the connection string, so a failed insert can be replayed from the log.
            WriteErrorLog("Error occurred: healthDB.InsertAnimalHealthRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Insert & " : " & g_connShelterConnectionString)
        End Try
        ' False here means either ExecuteNonQuery reported failure or an exception was logged; the
        ' caller cannot tell which.
        Return bSuccess
    End Function


    ''' <summary>
    ''' Overwrites only kind, actionDate, dueDate, type, tagNumber and notes on the row whose ID is
    ''' s_recordID, leaving every other column of that row as it was. Its log entries are labelled
    ''' UpdateVaccinationRecord, so search the error log by that name.
    ''' </summary>
    Public Function UpdateAnimalHealthRecord(vaccination As cAnimalHealth, s_recordID As Integer) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table SET kind = " & sqlStr(vaccination.kind) & " , " & " actionDate = " & sqlStr(vaccination.actionDate.ToString("yyyy-MM-dd")) & " , " & " dueDate = " & sqlStr(vaccination.dueDate.ToString("yyyy-MM-dd")) & " , " & " type = " & sqlStr(vaccination.type) & " , " & " tagNumber = " & sqlStr(vaccination.tagNumber) & " , " & " notes = " & sqlStr(vaccination.notes) & " WHERE ID = " & s_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.UpdateVaccinationRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Returns every pending reminder for the current rescue whose animal is still available,
    ''' joined with the animal's name, species, breed, gender and birth date, soonest due first. The
    ''' INNER JOIN drops health rows whose animalID has no matching animal. Returns Nothing if the
    ''' query throws.
    ''' </summary>
    Public Function GetReminders(dtReminders As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Reminders As DataSet = Nothing
        Try
            sSQL_Select = "SELECT animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animals_Table.gender, animals_Table.dateOfBirth, animalHealth_Table.dueDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.notes " & "FROM animals_Table INNER JOIN animalHealth_Table " & "ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "And animals_Table.rescueID = " & g_rescueID & " " & "And animalHealth_Table.status = " & sqlStr("Pending") & " " & "And animals_Table.available = 1  " & "ORDER BY animalHealth_Table.dueDate;"

            ds_Reminders = ExecuteDataSet(sSQL_Select, dtReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Reminders

    End Function

    ''' <summary>
    ''' Same query as GetReminders, but it keeps only reminders due strictly before
    ''' m_LookingForwardDate, so a reminder due on the cutoff day itself is left out, unlike
    ''' FillReminderArray, which uses &lt;=. Failures are logged under the name GetReminders.
    ''' </summary>
    Public Function GetRemindersForCertainNumberOfDays(m_LookingForwardDate As Date, dtReminders As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Reminders As DataSet = Nothing
        Try
            sSQL_Select = "SELECT animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animals_Table.gender, animals_Table.dateOfBirth, animalHealth_Table.dueDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.notes " & "FROM animals_Table INNER JOIN animalHealth_Table " & "ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "And animals_Table.rescueID = " & g_rescueID & " " & "And animalHealth_Table.status = " & sqlStr("Pending") & " " & "And animalHealth_Table.dueDate < " & sqlStr(m_LookingForwardDate.ToString("yyyy-MM-dd")) & " " & "And animals_Table.available = 1  " & "ORDER BY animalHealth_Table.dueDate;"

            ds_Reminders = ExecuteDataSet(sSQL_Select, dtReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Reminders

    End Function

    ''' <summary>
    ''' Lists every animal not yet spayed or neutered together with the linked person's name, phone
    ''' and email, ordered by animal name; because of the INNER JOIN, an animal whose personID
    ''' matches no person row is not listed.
    ''' </summary>
    Public Function GetSpayNeuters(dtSNReminders As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim dsReminders_SN As DataSet = Nothing
        Try
            sSQL_Select = "Select animals_Table.ID, animals_Table.dateOfBirth, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animals_Table.gender, animals_Table.lastMilestone, people_Table.lastname, people_Table.firstName, " & "people_Table.phone, people_Table.email, animals_Table.lastMilestone, animals_Table.available " & "FROM animals_Table " & "INNER JOIN people_Table ON people_Table.id = animals_Table.personID " & "WHERE animals_Table.spayedOrNeutered = 0 " & "ORDER BY animals_Table.animalName"

            ' The table is filled under the fixed name dtSpayNeuterReminders while the loop below
            ' reads the table named by dtSNReminders, so the caller has to pass that same name for
            ' the loop to find the rows.
            dsReminders_SN = ExecuteDataSet(sSQL_Select, "dtSpayNeuterReminders", "")

            For x = 0 To dsReminders_SN.Tables(dtSNReminders).Rows.Count - 1
                ' For animals still marked available, the person's name, phone and email are
                ' blanked in the returned DataSet only; nothing is written back to the database.
                If dsReminders_SN.Tables(dtSNReminders).Rows(x)("available") = True Then
                    dsReminders_SN.Tables(dtSNReminders).Rows(x)("lastName") = String.Empty
                    dsReminders_SN.Tables(dtSNReminders).Rows(x)("firstName") = String.Empty
                    dsReminders_SN.Tables(dtSNReminders).Rows(x)("phone") = String.Empty
                    dsReminders_SN.Tables(dtSNReminders).Rows(x)("email") = String.Empty
                End If
            Next


        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.GetSpayNeuters: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return dsReminders_SN

    End Function

    ''' <summary>
    ''' Sets spayedOrNeutered to 1 on the animal whose ID is s_recordID, which removes it from
    ''' GetSpayNeuters. The parameter has no declared type, so CLng converts it; a value that cannot
    ''' be converted throws, is logged, and the function returns False.
    ''' </summary>
    Public Function markAnimalAltered(s_recordID) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animals_Table SET spayedOrNeutered = 1 WHERE ID = " & CLng(s_recordID)

            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.UpdateAltered: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Overwrites kind, actionDate, veterinarian, clinic, weight, results, microchipNumber and
    ''' notes on the row with ID s_recordID. No status or type condition is applied, so this edits
    ''' any row, reminder or not.
    ''' </summary>
    Public Function UpdateProcedure(procedure As cAnimalHealth, s_recordID As Integer) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table SET kind = " & sqlStr(procedure.kind) & " , " & " actionDate = " & sqlStr(procedure.actionDate.ToString("yyyy-MM-dd")) & " , " & " veterinarian = " & sqlStr(procedure.veterinarian) & " , " & " clinic = " & sqlStr(procedure.clinic) & " , " & " weight = " & sqlStr(procedure.weight) & " , " & " results = " & sqlStr(procedure.results) & " , " & " microchipNumber = " & sqlStr(procedure.microchipNumber) & " , " & " notes = " & sqlStr(procedure.notes) & " WHERE ID = " & s_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.UpdateProcedure: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function


    ''' <summary>
    ''' Records the outcome of a procedure reminder on the row whose ID is passed in. The parameter
    ''' named g_recordID shadows the module-wide global inside this function, so the argument, not
    ''' the global, picks the row.
    ''' </summary>
    Public Function CompleteProcedureReminder(procedure As cAnimalHealth, g_recordID As Integer) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Insert As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The WHERE clause only matches a row that is still Pending, of type Procedure and
            ' flagged as a reminder, so a reminder that has already been completed or cleared is
            ' left untouched. The new status comes from procedure.status, not a fixed value.
            sSQL_Insert = "UPDATE animalHealth_Table SET actionDate = " & sqlStr(procedure.actionDate.ToString("yyyy-MM-dd")) & " , " & " status = " & sqlStr(procedure.status) & " , " & " weight = " & sqlStr(procedure.weight) & " , " & " veterinarian = " & sqlStr(procedure.veterinarian) & " , " & " clinic = " & sqlStr(procedure.clinic) & " , " & " results = " & sqlStr(procedure.results) & " , " & " notes = " & sqlStr(procedure.notes) & " WHERE status = " & sqlStr("Pending") & " And type = " & sqlStr("Procedure") & " And reminder = 1 " & " And ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Insert, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.CompleteProcedureReminder: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Insert & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Closes a reminder without completing it: status becomes 'Cleared' and actionDate becomes
    ''' today's date, which drops the row from every query here that looks for 'Pending'.
    ''' </summary>
    Public Function ClearReminder(s_reminderID As Integer) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The reminder = 1 condition keeps this from changing a non-reminder row even if its
            ' ID is passed by mistake.
            sSQL_Update = "UPDATE animalHealth_Table SET status = " & sqlStr("Cleared") & " , " & " actionDate = " & sqlStr((Today.ToString("yyyy-MM-dd"))) & " WHERE reminder = 1 " & " And ID = " & s_reminderID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.ClearReminder: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Moves the due date of one reminder row; only rows with reminder = 1 are matched. As in
    ''' CompleteProcedureReminder, the g_recordID parameter shadows the global. Failures are logged
    ''' under updateDueDate.
    ''' </summary>
    Public Function updateProcedureReminder(reminder As cAnimalHealth, g_recordID As Integer) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table SET dueDate = " & sqlStr(reminder.dueDate.ToString("yyyy-MM-dd")) & " WHERE reminder = 1 " & " And ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.updateDueDate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Copies s_userName and s_clinicName into the SOAP object's veterinarian and clinic before
    ''' building the statement, so those two columns always get the passed names, never what the
    ''' object held before.
    ''' </summary>
    Public Function UpdateSOAP(SOAP As cAnimalHealth, s_userName As String, s_clinicName As String) As Boolean
        cultureSpecificDateFormat("USA")

        SOAP.veterinarian = s_userName
        SOAP.clinic = s_clinicName

        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The row is chosen by the global g_recordID, not by a parameter, so it has to hold
            ' the SOAP record's ID before this call.
            sSQL_Update = "UPDATE animalHealth_Table SET actionDate = " & sqlStr(SOAP.actionDate.ToString("yyyy-MM-dd")) & " , " & " weight = " & sqlStr(SOAP.weight) & " , " & " veterinarian = " & sqlStr(SOAP.veterinarian) & " , " & " clinic = " & sqlStr(SOAP.clinic) & " , " & " subjective = " & sqlStr(SOAP.subjective) & " , " & " objective = " & sqlStr(SOAP.objective) & " , " & " assessment = " & sqlStr(SOAP.assessment) & " , " & " soapPlan = " & sqlStr(SOAP.soapPlan) & " WHERE ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.UpdateSOAP: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Completes a vaccination reminder in place: status is set to 'Complete', whatever the object
    ''' holds, and the vaccine details are filled in. The row is picked by the global g_recordID,
    ''' which GetReminderID can set to the reminder's ID.
    ''' </summary>
    Public Function CompleteVaccinationReminder(vaccination As cAnimalHealth) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Insert As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The WHERE clause matches only a Pending vaccination reminder. Once it becomes
            ' Complete the row appears in GetVaccinations, GetVaccinationHistory and
            ' GetLastVaccination. This statement leaves vaccineExpirationDate and tagNumber
            ' unchanged; UpdateVaccination writes those.
            sSQL_Insert = "UPDATE animalHealth_Table SET actionDate = " & sqlStr(vaccination.actionDate.ToString("yyyy-MM-dd")) & " , " & " status = " & sqlStr("Complete") & " , " & " kind = " & sqlStr(vaccination.kind) & " , " & " vaccineManufacturer = " & sqlStr(vaccination.vaccineManufacturer) & " , " & " vaccineSerialNumber = " & sqlStr(vaccination.vaccineSerialNumber) & " , " & " veterinarian = " & sqlStr(vaccination.veterinarian) & " , " & " clinic = " & sqlStr(vaccination.clinic) & " , " & " administeredLocation = " & sqlStr(vaccination.administeredLocation) & " , " & " administeredDepth = " & sqlStr(vaccination.administeredDepth) & " , " & " notes = " & sqlStr(vaccination.notes) & " WHERE status = " & sqlStr("Pending") & " And type = " & sqlStr("Vaccination") & " And reminder = 1 " & " And ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Insert, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.CompleteVaccinationReminder: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Insert & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Overwrites eleven vaccination columns, including expiration date and tag number, on the row
    ''' whose ID is in the global g_recordID, with no condition on status or type.
    ''' </summary>
    Public Function UpdateVaccination(vaccination As cAnimalHealth) As Boolean
        cultureSpecificDateFormat("USA")

        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table SET kind = " & sqlStr(vaccination.kind) & " , " & " vaccineManufacturer = " & sqlStr(vaccination.vaccineManufacturer) & " , " & " vaccineSerialNumber = " & sqlStr(vaccination.vaccineSerialNumber) & " , " & " vaccineExpirationDate = " & sqlStr(vaccination.vaccineExpirationDate.ToString("yyyy-MM-dd")) & " , " & " tagNumber = " & sqlStr(vaccination.tagNumber) & " , " & " actionDate = " & sqlStr(vaccination.actionDate.ToString("yyyy-MM-dd")) & " , " & " veterinarian = " & sqlStr(vaccination.veterinarian) & " , " & " clinic = " & sqlStr(vaccination.clinic) & " , " & " administeredLocation = " & sqlStr(vaccination.administeredLocation) & " , " & " administeredDepth = " & sqlStr(vaccination.administeredDepth) & " , " & " notes = " & sqlStr(vaccination.notes) & " WHERE ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred healthDB.UpdateVaccination: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Finds the pending reminder that belongs to the current rescue and animal and points back,
    ''' through recordIDForReminder, to the record in g_recordID, then stores the reminder's own ID
    ''' in g_recordID and returns it. Later calls that read g_recordID then act on the reminder row
    ''' instead of the source row.
    ''' </summary>
    Public Function GetReminderID(dtReminders) As Integer
        Dim sSQL_Select As String = String.Empty

        Dim ds_Reminders As DataSet = Nothing
        Try
            ' The query has no ORDER BY, so if several pending reminders point to the same source
            ' record the database decides which one is first.
            sSQL_Select = "SELECT animalHealth_Table.ID " & "FROM animalHealth_Table " & "WHERE animalHealth_Table.reminder = 1  " & "And animalHealth_Table.rescueID = " & g_rescueID & " " & "And animalHealth_Table.status = " & sqlStr("Pending") & " " & "And animalHealth_Table.animalID = " & g_animalID & " " & "And animalHealth_Table.recordIDForReminder = " & g_recordID

            ds_Reminders = ExecuteDataSet(sSQL_Select, dtReminders, "")
            ' Reads the table under the fixed name dtReminders, so the caller has to pass that
            ' name. When nothing matches, Rows(0) throws, the error is logged, and g_recordID is
            ' left unchanged, so the caller gets back the source record's ID.
            g_recordID = ds_Reminders.Tables("dtReminders").Rows(0)("ID")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetReminderID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return g_recordID

    End Function

    ''' <summary>
    ''' Sets kind and dueDate on the row whose ID is in the global g_recordID. Both parameters are
    ''' untyped, so vaccination's members are resolved at run time and CDate converts dueDate from
    ''' whatever type it has. Errors are logged under UpdateReminder.
    ''' </summary>
    Public Function UpdateVaccinationReminder(vaccination, s_reminderID) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table Set kind = " & sqlStr(vaccination.kind) & " , " & " dueDate = " & sqlStr(CDate(vaccination.dueDate).ToString("yyyy-MM-dd")) & " WHERE ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.UpdateReminder: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Returns the IDs of all prescription rows for the animal in g_animalID, highest ID first, so
    ''' row 0 holds the largest ID, such as the one just inserted by InsertAnimalHealthRecord.
    ''' </summary>
    Public Function GetPrescriptionRecordNumber(dtPrescriptionRecord As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_PrescriptionRecord As DataSet = Nothing
        Try
            sSQL_Select = "SELECT ID FROM animalHealth_Table WHERE " & "animalID = " & g_animalID & " AND " & "type = " & sqlStr("Prescription") & " " & "ORDER BY ID desc"

            ds_PrescriptionRecord = ExecuteDataSet(sSQL_Select, dtPrescriptionRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetPrescriptionRecordNumber: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_PrescriptionRecord

    End Function

    ''' <summary>
    ''' Like GetPrescriptionRecordNumber, but the animal comes from s_animalID and each row also
    ''' carries date, clinic, veterinarian, kind and notes, highest ID first.
    ''' </summary>
    Public Function GetPrescriptionRecordByID(dtPrescriptionRecord As String, s_animalID As Integer) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_PrescriptionRecord As DataSet = Nothing
        Try
            sSQL_Select = "SELECT ID, animalID, actionDate, clinic, veterinarian, kind, notes FROM animalHealth_Table " & "WHERE type = " & sqlStr("Prescription") & " AND animalID = " & s_animalID & " " & "ORDER BY ID desc"

            ds_PrescriptionRecord = ExecuteDataSet(sSQL_Select, dtPrescriptionRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetPrescriptionRecordByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_PrescriptionRecord

    End Function

    ''' <summary>
    ''' Deletes exactly the row with ID s_recordID. Reminder rows that point to it through
    ''' recordIDForReminder stay; DeleteReminderRecords removes those. Errors are logged under
    ''' DeleteHealthRecord.
    ''' </summary>
    Public Function DeleteRecord(s_recordID As Integer) As Boolean
        Dim sSQL_Delete As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Delete = "DELETE from animalHealth_Table " & "WHERE ID = " & s_recordID
            bSuccess = ExecuteNonQuery(sSQL_Delete, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.DeleteHealthRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Delete & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Deletes every row whose recordIDForReminder equals the global g_recordID; that can be zero,
    ''' one or several rows. It has to run while g_recordID still holds the source record's ID, that
    ''' is before GetReminderID replaces it with a reminder's ID.
    ''' </summary>
    Public Function DeleteReminderRecords() As Boolean
        Dim sSQL_Delete As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Delete = "DELETE from animalHealth_Table " & "WHERE recordIDForReminder = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Delete, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.DeleteReminderRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Delete & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Sets spayedOrNeutered to 1 for the animal with ID s_animalID; same effect as
    ''' markAnimalAltered, but the ID arrives already typed as Integer.
    ''' </summary>
    Public Function UpdateAnimalRecord(s_animalID As Integer) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animals_Table SET spayedOrNeutered = 1  " & "WHERE ID = " & s_animalID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.UpdateAnimalRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Replaces only the soapPlan text of the row with ID s_recordID; no other column changes.
    ''' </summary>
    Public Function UpdateSOAPPlan(s_newSOAPPlan As String, s_recordID As Integer) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False
        Try
            sSQL_Update = "UPDATE animalHealth_Table SET soapPlan = " & sqlStr(s_newSOAPPlan) & " WHERE ID = " & s_recordID
            bSuccess = ExecuteNonQuery(sSQL_Update, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.UpdateSOAPPlan: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Inserts one medication row into meds_Table. Unlike InsertAnimalHealthRecord, animalID and
    ''' animalName come from the monthlyMed object, and only rescueID comes from the global
    ''' g_rescueID.
    ''' </summary>
    Public Function InsertMonthlyMeds(monthlyMed As cMed) As Boolean
        cultureSpecificDateFormat("USA")

        ' administered is stored as 1 or 0 because GetMedRemindersCount counts rows with
        ' administered = 0 as outstanding.
        Dim iAdministered As Integer = IIf(monthlyMed.administered.Equals(True), 1, 0)

        Dim sSQL_Insert As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' Seventeen columns, again matched position for position with the VALUES list;
            ' animalID and monthlyMed are appended without sqlStr.
            sSQL_Insert = "INSERT INTO meds_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalID, animalName, medicineName, dueDate, notes, administered, dateAdministered, administeredBy, prescriptionRecordNo,thisDosageAndPrescription,clinic,veterinarian, monthlyMed) VALUES (" & g_rescueID & " , " & sqlStr(monthlyMed.rescueAcronym) & " , " & sqlStr(monthlyMed.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(monthlyMed.enteredBy) & " , " & monthlyMed.animalID & " , " & sqlStr(monthlyMed.animalName) & " , " & sqlStr(monthlyMed.medicineName) & " , " & sqlStr(monthlyMed.dueDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(monthlyMed.notes) & " , " & iAdministered & " , " & sqlStr(monthlyMed.dateAdministered.ToString("yyyy-MM-dd")) & " , " & sqlStr(monthlyMed.administeredBy) & " , " & sqlStr(monthlyMed.prescriptionRecordNo) & " , " & sqlStr(monthlyMed.thisDosageAndPrescription) & " , " & sqlStr(monthlyMed.clinic) & " , " & sqlStr(monthlyMed.veterinarian) & " , " & monthlyMed.monthlyMed & ")"

            bSuccess = ExecuteNonQuery(sSQL_Insert, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.InsertMonthlyMeds: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Insert & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Deletes the row of medicines_Table, not meds_Table, whose ID is the global g_recordID.
    ''' </summary>
    Public Function DeleteMedicineRecord() As Boolean
        Dim sSQL_Delete As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Delete = "DELETE from medicines_Table " & "WHERE ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Delete, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.DeleteMedicineRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Delete & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Replaces only the notes text on the row whose ID is the global g_recordID.
    ''' </summary>
    Public Function UpdateNote(note As cAnimalHealth) As Boolean
        Dim sSQL_Update As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Update = "UPDATE animalHealth_Table SET notes = " & sqlStr(note.notes) & " WHERE ID = " & g_recordID

            bSuccess = ExecuteNonQuery(sSQL_Update, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.UpdateNote: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Update & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Returns every note row (type 'Note') of the animal in g_animalID, in ascending ID order,
    ''' with its action date and text.
    ''' </summary>
    Public Function GetHealthNotes(dtHealthNotes As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_HealthNotes As DataSet = Nothing
        Try
            sSQL_Select = "SELECT ID, actionDate, notes FROM animalHealth_Table WHERE " & "animalID = " & g_animalID & " AND " & "type = " & sqlStr("Note") & " " & "ORDER BY ID"

            ds_HealthNotes = ExecuteDataSet(sSQL_Select, dtHealthNotes, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetHealthNotes: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_HealthNotes

    End Function


    ''' <summary>
    ''' Builds the report for the health query screen from cHealthQueryScreenVariables. The value
    ''' All in animalSingular or recordType leaves that filter out, giving four query forms. For
    ''' example, animalSingular Dog with recordType All adds only the animals_Table.animal filter.
    ''' Each branch has its own Try, so a failure in any of them is logged and Nothing is returned.
    ''' </summary>
    Public Function GetRecordsForHealthQuery(ByVal dtHealthRecords As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_HealthEntries As DataSet = Nothing

        Select Case cHealthQueryScreenVariables.animalSingular
            Case "All"
                Select Case cHealthQueryScreenVariables.recordType
                    Case "All"
                        Try
                            ' Both date bounds are inclusive. Because the WHERE clause tests
                            ' animalHealth_Table columns, animals with no health row in the range
                            ' drop out even though the join is a LEFT JOIN.
                            sSQL_Select = "Select animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animalHealth_Table.actionDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.tagNumber, animalHealth_Table.microchipNumber, animalHealth_Table.notes " & "FROM animals_Table " & "LEFT JOIN animalHealth_Table " & "On animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.actionDate >= " & sqlStr(cHealthQueryScreenVariables.beginDate.ToString("yyyy-MM-dd")) & " " & "And animalHealth_Table.actionDate <= " & sqlStr(cHealthQueryScreenVariables.endDate.ToString("yyyy-MM-dd")) & " " & "ORDER BY animalHealth_Table.actionDate"

                            ds_HealthEntries = ExecuteDataSet(sSQL_Select, dtHealthRecords, "")
                        Catch ex As Exception
                            WriteErrorLog("Error occurred: healthDB.GetHealthEntries: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
                        End Try
                    Case Else
                        Try
                            sSQL_Select = "Select animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animalHealth_Table.actionDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.tagNumber, animalHealth_Table.microchipNumber, animalHealth_Table.notes " & "FROM animals_Table " & "LEFT JOIN animalHealth_Table " & "On animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.actionDate >= " & sqlStr(cHealthQueryScreenVariables.beginDate.ToString("yyyy-MM-dd")) & " " & "And animalHealth_Table.actionDate <= " & sqlStr(cHealthQueryScreenVariables.endDate.ToString("yyyy-MM-dd")) & " " & "And animalHealth_Table.type = " & sqlStr(cHealthQueryScreenVariables.recordType) & " " & "ORDER BY animalHealth_Table.actionDate"

                            ds_HealthEntries = ExecuteDataSet(sSQL_Select, dtHealthRecords, "")
                        Catch ex As Exception
                            WriteErrorLog("Error occurred: healthDB.GetHealthEntries: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
                        End Try
                End Select

            Case Else
                Select Case cHealthQueryScreenVariables.recordType
                    Case "All"
                        Try
                            sSQL_Select = "Select animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animalHealth_Table.actionDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.tagNumber, animalHealth_Table.microchipNumber, animalHealth_Table.notes " & "FROM animals_Table " & "LEFT JOIN animalHealth_Table " & "On animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.actionDate >= " & sqlStr(cHealthQueryScreenVariables.beginDate.ToString("yyyy-MM-dd")) & " " & "And animalHealth_Table.actionDate <= " & sqlStr(cHealthQueryScreenVariables.endDate.ToString("yyyy-MM-dd")) & " " & "And animals_Table.animal = " & sqlStr(cHealthQueryScreenVariables.animalSingular) & " " & "ORDER BY animalHealth_Table.actionDate"

                            ds_HealthEntries = ExecuteDataSet(sSQL_Select, dtHealthRecords, "")
                        Catch ex As Exception
                            WriteErrorLog("Error occurred: healthDB.GetHealthEntries: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
                        End Try
                    Case Else
                        Try
                            sSQL_Select = "Select animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, animals_Table.breed, " & "animalHealth_Table.actionDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.tagNumber, animalHealth_Table.microchipNumber, animalHealth_Table.notes " & "FROM animals_Table " & "LEFT JOIN animalHealth_Table " & "On animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.actionDate >= " & sqlStr(cHealthQueryScreenVariables.beginDate.ToString("yyyy-MM-dd")) & " " & "And animalHealth_Table.actionDate <= " & sqlStr(cHealthQueryScreenVariables.endDate.ToString("yyyy-MM-dd")) & " " & "And animals_Table.animal = " & sqlStr(cHealthQueryScreenVariables.animalSingular) & " " & "And animalHealth_Table.type = " & sqlStr(cHealthQueryScreenVariables.recordType) & " " & "ORDER BY animalHealth_Table.actionDate"

                            ds_HealthEntries = ExecuteDataSet(sSQL_Select, dtHealthRecords, "")
                        Catch ex As Exception
                            WriteErrorLog("Error occurred: healthDB.GetHealthEntries: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
                        End Try
                End Select
        End Select

        Return ds_HealthEntries

    End Function

    ''' <summary>
    ''' Returns the ID of the newest note for the animal in g_animalID, taken as the highest ID.
    ''' When the animal has no notes, Rows(0) throws, the error is logged, the DataSet is cleared,
    ''' and 0 is returned.
    ''' </summary>
    Public Function GetNoteRecordIDJustAdded() As Int64
        Dim sSQL_Select As String = String.Empty

        Dim ds_RecordID As DataSet = Nothing
        Dim i_RecordID As Int64

        Try
            sSQL_Select = "SELECT ID, notes FROM animalHealth_Table WHERE " & "animalID = " & g_animalID & " AND " & "type = " & sqlStr("Note") & " " & "ORDER BY ID DESC"

            ds_RecordID = ExecuteDataSet(sSQL_Select, "dtHealthNotes", "")
            ' The table is read under the fixed name dtHealthNotes, which matches the name passed
            ' to ExecuteDataSet just above.
            i_RecordID = ds_RecordID.Tables("dtHealthNotes").Rows(0)("ID")
            Return i_RecordID
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetNoteRecordIDJustAdded: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        ' Only reached after an exception; the successful path returns inside the Try.
        ds_RecordID.Clear()
        Return i_RecordID

    End Function
    ''' <summary>
    ''' Deletes one row by the global g_recordID; it does the same job as DeleteRecord, except the
    ''' ID is not passed in.
    ''' </summary>
    Public Function DeleteGenericRecord() As Boolean
        ' This function deletes the record from the animalHealth_Table omitting need of type
        Dim sSQL_Delete As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sSQL_Delete = "DELETE from animalHealth_Table " & "WHERE ID = " & g_recordID
            bSuccess = ExecuteNonQuery(sSQL_Delete, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.DeleteGenericRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Delete & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess

    End Function

    ''' <summary>
    ''' Overload that returns every column of the pending reminder rows for one animal, ordered by
    ''' due date and then ID, so reminders due on the same day keep their insertion order. Unlike
    ''' the rescue-wide GetReminders, it does not filter on availability or rescue.
    ''' </summary>
    Public Function GetReminders(dtReminders As String, s_animalId As Integer) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Reminders As DataSet = Nothing
        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table " & "WHERE animalID = " & s_animalId & " " & "AND reminder = 1  " & "AND status = " & sqlStr("Pending") & " " & "ORDER BY dueDate, ID"

            ds_Reminders = ExecuteDataSet(sSQL_Select, dtReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Reminders

    End Function

    ''' <summary>
    ''' Returns ID and type of the animal's completed vaccinations, oldest action date first, with
    ''' ID breaking ties.
    ''' </summary>
    Public Function GetVaccinations(s_animalId As Integer, dtVaccinations As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Vaccinations As DataSet = Nothing
        Try
            sSQL_Select = "SELECT ID, type FROM animalHealth_Table " & "WHERE animalID = " & s_animalId & " " & "AND type = " & sqlStr("Vaccination") & " " & "AND status = " & sqlStr("Complete") & " " & "ORDER BY actionDate, ID"

            ds_Vaccinations = ExecuteDataSet(sSQL_Select, dtVaccinations, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinations: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Vaccinations

    End Function

    ''' <summary>
    ''' Returns the IDs of the animal's completed SOAP, procedure, prescription and note rows in
    ''' date order. The parentheses around the OR tests are needed: without them the animalID and
    ''' status conditions would bind only to the first or last alternative and rows of other animals
    ''' could match.
    ''' </summary>
    Public Function GetChronology(s_animalId As Integer, dtChronology As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Chronology As DataSet = Nothing
        Try
            sSQL_Select = "SELECT ID FROM animalHealth_Table " & "WHERE animalID = " & s_animalId & " " & "AND (type = " & sqlStr("SOAP") & " OR type = " & sqlStr("Procedure") & " " & "OR type = " & sqlStr("Prescription") & " " & "OR type = " & sqlStr("Note") & ") " & "AND status = " & sqlStr("Complete") & " " & "ORDER BY actionDate, ID;"

            ds_Chronology = ExecuteDataSet(sSQL_Select, dtChronology, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetChronology: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Chronology

    End Function

    ''' <summary>
    ''' Returns every column of the single row whose ID is s_recordID, or an empty table if no row
    ''' has that ID.
    ''' </summary>
    Public Function GetOneHealthRecord(dtRec As String, s_recordId As Integer) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Vaccinations As DataSet = Nothing
        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table " & "WHERE ID = " & s_recordId

            ds_Vaccinations = ExecuteDataSet(sSQL_Select, dtRec, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetOneHealthRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Vaccinations

    End Function


    ''' <summary>
    ''' Returns every health row of one animal, with any type and any status, in no set order.
    ''' </summary>
    Public Function GetHealthRecords(dtAnimalHealthRecords As String, s_animalID As Integer) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_AnimalHealthRecords As DataSet = Nothing
        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table " & "WHERE animalID = " & s_animalID

            ds_AnimalHealthRecords = ExecuteDataSet(sSQL_Select, dtAnimalHealthRecords, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetHealthRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_AnimalHealthRecords

    End Function

    ''' <summary>
    ''' Returns the completed health entries of all animals, with each animal's name, species and
    ''' breed. The status test sits in the ON clause, which for an INNER JOIN filters the same way a
    ''' WHERE clause would.
    ''' </summary>
    Public Function GetHealthEntries(dtHealthEntries As String) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_HealthEntries As DataSet = Nothing

        Try
            sSQL_Select = "SELECT animalHealth_Table.ID, animalHealth_Table.animalID, animals_Table.animalName, animals_Table.animal, " & "animals_Table.breed, animalHealth_Table.clinic, animalHealth_Table.type, animalHealth_Table.kind, " & "animalHealth_Table.tagNumber, animalHealth_Table.microchipNumber, animalHealth_Table.notes " & "FROM animals_Table INNER JOIN animalHealth_Table " & "on animals_Table.ID = animalHealth_Table.animalID " & "AND animalHealth_Table.status = " & sqlStr("Complete")

            ds_HealthEntries = ExecuteDataSet(sSQL_Select, dtHealthEntries, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetHealthEntries: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_HealthEntries

    End Function

    ''' <summary>
    ''' Shows the animal's weight history in a message box, titled with g_animalNames(0), instead of
    ''' returning data. Rows with weight 0 are left out, and the rest are listed oldest first.
    ''' </summary>
    Public Sub ShowWeightHistory(ByVal dtWeightHistory As String, s_animalId As Integer)
        cultureSpecificDateFormat("USA")

        Dim r3 As DialogResult
        Dim sSQL_Select As String = String.Empty
        Dim sWeightAnimal As String

        Try
            sSQL_Select = "SELECT ID, actionDate, weight FROM animalHealth_Table " & "WHERE animalID = " & s_animalId & " " & "AND weight > " & 0 & " " & "ORDER BY actionDate"

            Dim ds_WeightHistory As DataSet = ExecuteDataSet(sSQL_Select, dtWeightHistory, "")

            ' Reads the table under the fixed name dtWeightHistory, so the caller has to pass that
            ' name as dtWeightHistory.
            Dim iTotalNumberRows = ds_WeightHistory.Tables("dtWeightHistory").Rows.Count

            If iTotalNumberRows > 0 Then '  has health records
                Dim iCounter As Integer
                sWeightAnimal = String.Empty

                ' Each line reads action date, dash, weight and the unit in g_weightMeasure,
                ' ending with CR LF. For example, two rows weighing 12 and 13 with unit lb give
                ' two lines ending in 12 lb and 13 lb. The first row is written here and the loop
                ' starts at 1 to append the rest.
                sWeightAnimal = ds_WeightHistory.Tables("dtWeightHistory").Rows(0)("actionDate") & " - " & ds_WeightHistory.Tables("dtWeightHistory").Rows(0)("weight") & " " & g_weightMeasure & Chr(13) & Chr(10)

                For iCounter = 1 To ds_WeightHistory.Tables("dtWeightHistory").Rows.Count - 1
                    sWeightAnimal &= ds_WeightHistory.Tables("dtWeightHistory").Rows(iCounter)("actionDate") & " - " & ds_WeightHistory.Tables("dtWeightHistory").Rows(iCounter)("weight") & " " & g_weightMeasure & Chr(13) & Chr(10)
                Next iCounter
                r3 = MessageBox.Show(sWeightAnimal, g_animalNames(0), MessageBoxButtons.OK, MessageBoxIcon.None)
                If r3 = vbOK Then
                    Exit Sub
                End If
            Else
                ' With no weighed rows, the user sees a fixed message instead of an empty box.
                r3 = MessageBox.Show("No weight recorded", g_animalNames(0), MessageBoxButtons.OK, MessageBoxIcon.None)
                If r3 = vbOK Then
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.ShowWeightHistory: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the pending reminders of one animal, with its name and species, soonest first.
    ''' s_animalID arrives as a String and CLng converts it, so non-numeric text throws, is logged,
    ''' and gives Nothing.
    ''' </summary>
    Public Function GetRemindersHealthChronology(dtReminder As String, s_animalID As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_RemindersHealthChronology As DataSet = Nothing

        Try
            sSQL_Select = "SELECT animalHealth_Table.ID, animals_Table.animalName, animals_Table.animal, animalHealth_Table.dueDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.notes " & "FROM animals_Table INNER JOIN animalHealth_Table ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  AND animalHealth_Table.status = " & sqlStr("Pending") & " AND animalHealth_Table.animalID = " & CLng(s_animalID) & " " & "ORDER BY animalHealth_Table.dueDate"
            ds_RemindersHealthChronology = ExecuteDataSet(sSQL_Select, dtReminder, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetRemindersHealthChronology: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_RemindersHealthChronology
    End Function

    ''' <summary>
    ''' Same columns and order as GetRemindersHealthChronology, but the reminder flag is compared
    ''' with sqlStr(True) instead of the literal 1, so which rows match depends on how sqlStr
    ''' renders a Boolean and how the column stores it.
    ''' </summary>
    Public Function GetRemindersHealthChoronology(dtReminder As String, s_animalID As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_RemindersHealthChronology As DataSet = Nothing

        Try
            sSQL_Select = "SELECT animalHealth_Table.ID, animals_Table.animalName, animals_Table.animal, animalHealth_Table.dueDate, animalHealth_Table.type, animalHealth_Table.kind, animalHealth_Table.notes " & "FROM animals_Table INNER JOIN animalHealth_Table ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = " & sqlStr(True) & " " & "AND animalHealth_Table.status = " & sqlStr("Pending") & " AND animalHealth_Table.animalID = " & CLng(s_animalID) & " " & "ORDER BY animalHealth_Table.dueDate"
            ds_RemindersHealthChronology = ExecuteDataSet(sSQL_Select, dtReminder, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetRemindersHealthChoronology: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_RemindersHealthChronology
    End Function

    ''' <summary>
    ''' Returns date, kind and clinic of the completed vaccinations of the animal in g_animalID,
    ''' oldest first.
    ''' </summary>
    Public Function GetVaccinationHistory(dtVaccinationHistory As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_VaccinationHistory As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, actionDate, kind, clinic FROM animalHealth_Table " & "WHERE type = " & sqlStr("Vaccination") & " " & "AND status = " & sqlStr("Complete") & " " & "AND animalID = " & g_animalID & " " & "ORDER BY actionDate"
            ds_VaccinationHistory = ExecuteDataSet(sSQL_Select, dtVaccinationHistory, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinationHistory: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_VaccinationHistory

    End Function

    ''' <summary>
    ''' Returns every column of the completed rows of the animal in g_animalID, ordered by action
    ''' date and then ID.
    ''' </summary>
    Public Function GetAllHealthRecords(dtHealthRecords As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_HealthRecords As DataSet = Nothing

        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table WHERE animalId = " & g_animalID & " " & "AND status = " & sqlStr("Complete") & " " & "ORDER BY animalHealth_Table.actionDate, animalHealth_Table.ID"
            ds_HealthRecords = ExecuteDataSet(sSQL_Select, dtHealthRecords, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetAllHealthRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_HealthRecords
    End Function

    ''' <summary>
    ''' Finds the non-reminder rows whose dateEntered equals s_date to the second.
    ''' InsertAnimalHealthRecord writes dateEntered with seconds, so passing the same DateTime used
    ''' at insert returns the whole batch of entries saved together, ordered by animal name.
    ''' </summary>
    Public Function DgvIndividualHealthEntriesPopulate(dtHealthEntriesByDate As String, s_date As Date) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_DgvIndividualHealthEntries As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, animalID, dateEntered, animalName, type, kind " & "FROM animalHealth_Table " & "WHERE dateEntered = " & sqlStr(s_date.ToString("yyyy-MM-dd HH:mm:ss")) & " " & "AND reminder = 0  " & "ORDER BY animalName, ID"
            ds_DgvIndividualHealthEntries = ExecuteDataSet(sSQL_Select, dtHealthEntriesByDate, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.DgvIndividualHealthEntriesPopulate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_DgvIndividualHealthEntries
    End Function

    ''' <summary>
    ''' Returns date, type, kind, clinic and notes of every completed entry of the animal in
    ''' g_animalID, oldest first.
    ''' </summary>
    Public Function IndividualHealthEntriesPopulate(dtIndividualHealthEntries As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_IndividualHealthEntries As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, actionDate, type, kind, clinic, notes " & "FROM animalHealth_Table " & "WHERE status = " & sqlStr("Complete") & " " & "AND animalID = " & g_animalID & " " & "ORDER BY actionDate, ID"
            ds_IndividualHealthEntries = ExecuteDataSet(sSQL_Select, dtIndividualHealthEntries, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.IndividualHealthEntriesPopulate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_IndividualHealthEntries
    End Function

    ''' <summary>
    ''' Despite the plural name, this returns every column of the single row whose ID is the global
    ''' g_recordID.
    ''' </summary>
    Public Function GetAnimalHealthRecords(dtProcedures As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_Procedure As DataSet = Nothing

        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table " & "WHERE ID = " & g_recordID

            ds_Procedure = ExecuteDataSet(sSQL_Select, dtProcedures, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetAnimalHealthRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Procedure

    End Function

    ''' <summary>
    ''' Counts pending vaccination reminders due today or earlier for available animals of the
    ''' current rescue.
    ''' </summary>
    Public Function GetVaccinationRemindersCount() As Integer
        Dim sSQL_Select As String = String.Empty
        Dim ds_VaccinationReminders As DataSet = Nothing

        Try
            sSQL_Select = "SELECT COUNT(animalHealth_Table.ID) " & "FROM animals_Table " & "INNER JOIN animalHealth_Table ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "AND animalHealth_Table.dueDate <= " & sqlStr(Today.ToString("yyyy-MM-dd")) & " " & "AND animalHealth_Table.status = " & sqlStr("Pending") & " " & "AND animalHealth_Table.type = " & sqlStr("Vaccination") & " " & "AND animals_Table.available = 1  " & "AND animals_Table.rescueID = " & g_rescueID

            ds_VaccinationReminders = ExecuteDataSet(sSQL_Select, "dtVaccinationReminders", "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinationRemindersCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        ' COUNT always yields exactly one row, so Rows(0)(0) holds the total, converted to Integer
        ' on return.
        Return ds_VaccinationReminders.Tables("dtVaccinationReminders").Rows(0)(0)

    End Function

    ''' <summary>
    ''' Counts pending procedure reminders due today or earlier for available animals of the current
    ''' rescue, the procedure counterpart of GetVaccinationRemindersCount.
    ''' </summary>
    Public Function GetProcedureRemindersCount() As Integer
        Dim sSQL_Select As String = String.Empty
        Dim ds_ProcedureReminders As DataSet = Nothing

        Try
            sSQL_Select = "SELECT COUNT(animalHealth_Table.ID) " & "FROM animals_Table " & "INNER JOIN animalHealth_Table ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "AND animalHealth_Table.dueDate <= " & sqlStr(Today.ToString("yyyy-MM-dd")) & " " & "AND animalHealth_Table.status = " & sqlStr("Pending") & " " & "AND animalHealth_Table.type = " & sqlStr("Procedure") & " " & "AND animals_Table.available = 1  " & "AND animals_Table.rescueID = " & g_rescueID

            ds_ProcedureReminders = ExecuteDataSet(sSQL_Select, "dtProcedureReminders", "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetProcedureRemindersCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ProcedureReminders.Tables("dtProcedureReminders").Rows(0)(0)

    End Function

    ''' <summary>
    ''' Counts medication rows not yet administered whose due date is exactly today; rows due on
    ''' earlier days are not counted, unlike the two reminder counts above, which use &lt;=.
    ''' </summary>
    Public Function GetMedRemindersCount() As Integer
        Dim sSQL_Select As String = String.Empty
        Dim ds_MedReminders As DataSet = Nothing

        Try
            sSQL_Select = "SELECT COUNT(meds_Table.ID) As reminderCount " & "FROM animals_Table " & "INNER JOIN meds_Table ON animals_Table.ID = meds_Table.animalID " & "WHERE meds_Table.administered = 0  " & "AND meds_Table.dueDate = " & sqlStr(Today.ToString("yyyy-MM-dd")) & " " & "AND animals_Table.available = 1  " & "AND animals_Table.rescueID = " & g_rescueID

            ds_MedReminders = ExecuteDataSet(sSQL_Select, "dtMedReminders", "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetMedRemindersCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        ' Read by the alias reminderCount that the SELECT gives to the COUNT column.
        Return ds_MedReminders.Tables("dtMedReminders").Rows(0)("reminderCount")

    End Function

    ''' <summary>
    ''' Returns ID, animal name, species, due date, type and kind of one animal's pending reminders,
    ''' soonest first.
    ''' </summary>
    Public Function GetRemindersByAnimalId(dtReminders As String, s_animalID As Integer) As DataSet
        Dim sSQL_Select As String = String.Empty

        Dim ds_Reminders As DataSet = Nothing
        Try
            sSQL_Select = "Select animalHealth_Table.ID, animals_Table.animalName, animals_Table.animal, animalHealth_Table.dueDate, animalHealth_Table.type, animalHealth_Table.kind " & "FROM animals_Table " & "INNER JOIN animalHealth_Table On animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "And animalHealth_Table.status = " & sqlStr("Pending") & " " & "And animalHealth_Table.animalID = " & s_animalID & " " & "ORDER BY animalHealth_Table.dueDate"
            ds_Reminders = ExecuteDataSet(sSQL_Select, dtReminders, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetRemindersByAnimalId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Reminders

    End Function

    ''' <summary>
    ''' Returns pending vaccination rows of the animal in g_animalID, soonest due first. Unlike the
    ''' reminder queries, it has no reminder = 1 test, so any pending vaccination row is returned.
    ''' </summary>
    Public Function GetVaccinationReminders(dtvaccinationReminders As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_VaccinationReminders As DataSet = Nothing

        Try
            sSQL_Select = "Select ID, kind, dueDate " & "FROM animalHealth_Table " & "WHERE type = " & sqlStr("Vaccination") & " " & "And status = " & sqlStr("Pending") & " " & "And animalHealth_Table.animalID = " & g_animalID & " ORDER BY animalHealth_Table.dueDate"
            ds_VaccinationReminders = ExecuteDataSet(sSQL_Select, dtvaccinationReminders, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinationReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_VaccinationReminders

    End Function

    ''' <summary>
    ''' Returns every column of the row whose ID is the global g_recordID.
    ''' </summary>
    Public Function GetVaccinationRecord(dtVaccinationRecord As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_VaccinationRecord As DataSet = Nothing

        Try
            sSQL_Select = "Select * " & "FROM animalHealth_Table " & "WHERE ID = " & g_recordID

            ds_VaccinationRecord = ExecuteDataSet(sSQL_Select, dtVaccinationRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinationRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_VaccinationRecord

    End Function

    ''' <summary>
    ''' Returns the completed vaccinations of the animal in g_animalID, highest ID first, so row 0
    ''' is the one with the largest ID.
    ''' </summary>
    Public Function GetLastVaccination(dtLastVaccination As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_LastVaccination As DataSet = Nothing

        Try
            sSQL_Select = "Select * " & "FROM animalHealth_Table " & "WHERE type = " & sqlStr("Vaccination") & " " & "And status = " & sqlStr("Complete") & " " & "And animalID = " & g_animalID & " " & "ORDER BY ID desc;"

            ds_LastVaccination = ExecuteDataSet(sSQL_Select, dtLastVaccination, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetLastVaccination: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_LastVaccination

    End Function

    ''' <summary>
    ''' Returns every column of the row whose ID is s_recordID; the ID is Int64 here, while several
    ''' other lookups take an Integer.
    ''' </summary>
    Public Function GetSOAPRecord(dtSOAPRecord As String, s_recordID As Int64) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_SOAPRecord As DataSet = Nothing

        Try
            sSQL_Select = "Select * " & "FROM animalHealth_Table " & "WHERE ID = " & s_recordID

            ds_SOAPRecord = ExecuteDataSet(sSQL_Select, dtSOAPRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetSOAPRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_SOAPRecord

    End Function

    ''' <summary>
    ''' Returns the prescriptions tied to one SOAP exam through the SOAPRecordID column that
    ''' InsertAnimalHealthRecord fills, in ascending ID order.
    ''' </summary>
    Public Function GetPrescriptions(dtPrescriptions As String, s_SOAPRecordID As Int64) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_Prescriptions As DataSet = Nothing

        Try
            sSQL_Select = "Select animalHealth_Table.ID, animalHealth_Table.kind, animalHealth_Table.notes " & "FROM animalHealth_Table " & "WHERE animalHealth_Table.type = " & sqlStr("Prescription") & " " & "AND animalHealth_Table.SOAPRecordID = " & s_SOAPRecordID & " " & "ORDER BY animalHealth_Table.ID"

            ds_Prescriptions = ExecuteDataSet(sSQL_Select, dtPrescriptions, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetPrescriptions: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Prescriptions

    End Function

    ''' <summary>
    ''' Returns the IDs of the animal's SOAP rows, highest first. s_animalID is converted with CLng,
    ''' so non-numeric text throws and the method returns Nothing.
    ''' </summary>
    Public Function GetNewestSOAPRecord(dtNewestSOAPRecord As String, s_animalID As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_NewestSOAPRecord As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID FROM animalHealth_Table WHERE " & "animalID = " & CLng(s_animalID) & " AND " & "type = " & sqlStr("SOAP") & " ORDER BY ID desc" 'get last added record ID

            ds_NewestSOAPRecord = ExecuteDataSet(sSQL_Select, dtNewestSOAPRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetNewestSOAPRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_NewestSOAPRecord

    End Function

    ''' <summary>
    ''' Returns every column of every SOAP row of one animal, in no set order.
    ''' </summary>
    Public Function GetSOAPs(dtSOAPS As String, s_animalID As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_SOAPS As DataSet = Nothing

        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table WHERE animalHealth_Table.animalID = " & CLng(s_animalID) & " " & "AND animalHealth_Table.type = " & sqlStr("SOAP")

            ds_SOAPS = ExecuteDataSet(sSQL_Select, dtSOAPS, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetSOAPs: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_SOAPS

    End Function

    ''' <summary>
    ''' Despite its name, this filters by animal, not by record ID, and returns date and the four
    ''' SOAP text columns for each of the animal's SOAP rows.
    ''' </summary>
    Public Function GetSOAPByID(dtSOAPS As String, s_animalID As String) As DataSet
        Dim sSQL_Select As String = String.Empty
        Dim ds_SOAPS As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, actionDate, animalID, subjective, objective, assessment, soapPlan " & "FROM animalHealth_Table " & "WHERE animalID = " & CLng(s_animalID) & " " & "AND type = " & sqlStr("SOAP")

            ds_SOAPS = ExecuteDataSet(sSQL_Select, dtSOAPS, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetSOAPByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_SOAPS

    End Function

    ''' <summary>
    ''' Returns the display columns of one prescription row by ID; no type test is made, so any row
    ''' ID is accepted.
    ''' </summary>
    Public Function GetPrescriptionRecord(dtPrescriptionRecord As String, s_recordID As Int64) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_PrescriptionRecord As DataSet = Nothing

        Try
            sSQL_Select = "SELECT dateEntered, actionDate, kind, notes, veterinarian, clinic, weight FROM animalHealth_Table WHERE ID = " & s_recordID

            ds_PrescriptionRecord = ExecuteDataSet(sSQL_Select, dtPrescriptionRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetPrescriptionRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_PrescriptionRecord

    End Function

    ''' <summary>
    ''' Returns the row only while it is still a pending reminder; once it has been completed or
    ''' cleared, the table comes back empty.
    ''' </summary>
    Public Function getReminderRecord(dtReminderRecord As String, s_recordID As Int64) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_ReminderRecord As DataSet = Nothing

        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table WHERE ID = " & s_recordID & " AND animalHealth_Table.reminder =  1  AND animalHealth_Table.status = " & sqlStr("Pending")

            ds_ReminderRecord = ExecuteDataSet(sSQL_Select, dtReminderRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.getReminderRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ReminderRecord

    End Function

    ''' <summary>
    ''' Returns the pending reminders that point to record s_recordID through recordIDForReminder,
    ''' the same link used by GetReminderID and DeleteReminderRecords. The query has no type filter,
    ''' so reminders of any type are returned.
    ''' </summary>
    Public Function getReminderRecordFromVaccinationRecord(dtReminderRecord As String, s_recordID As Int64) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_ReminderRecord As DataSet = Nothing

        Try
            sSQL_Select = "SELECT * FROM animalHealth_Table WHERE recordIDForReminder = " & s_recordID & " AND animalHealth_Table.reminder =  1  AND animalHealth_Table.status = " & sqlStr("Pending")

            ds_ReminderRecord = ExecuteDataSet(sSQL_Select, dtReminderRecord, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.getReminderRecordFromVaccinationRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ReminderRecord

    End Function

    ''' <summary>
    ''' Returns name, species, due date and kind of the pending reminders for available animals due
    ''' on or before m_cutoffDate, soonest first. No rescue filter is applied.
    ''' </summary>
    Public Function FillReminderArray(dtReminders As String, m_cutoffDate As Date) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_ReminderList As DataSet = Nothing

        Try
            sSQL_Select = "SELECT animals_Table.animalName, animals_Table.animal, animalHealth_Table.dueDate, animalHealth_Table.kind " & "FROM animals_Table " & "INNER JOIN animalHealth_Table ON animals_Table.ID = animalHealth_Table.animalID " & "WHERE animalHealth_Table.reminder = 1  " & "AND animalHealth_Table.status = " & sqlStr("Pending") & " " & "AND animals_Table.available = 1  " & "AND animalHealth_Table.dueDate <= " & sqlStr(m_cutoffDate.ToString("yyyy-MM-dd")) & " " & "ORDER BY animalHealth_Table.dueDate"

            ds_ReminderList = ExecuteDataSet(sSQL_Select, dtReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.FillReminderArray: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ReminderList

    End Function

    ''' <summary>
    ''' Returns one animal's pending procedure and vaccination reminders, soonest first; the
    ''' parentheses keep the two type tests together so the other conditions apply to both.
    ''' </summary>
    Public Function GetProcedureVaccinationReminders(dtProcedureReminders As String, s_animalID As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_ProcedureVaccinationReminders As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, animalID, dueDate, type, kind from animalHealth_Table " & "WHERE reminder = 1  " & "AND (type = " & sqlStr("Procedure") & " OR type = " & sqlStr("Vaccination") & ") " & "AND status = " & sqlStr("Pending") & " " & "AND animalID = " & s_animalID & " " & "ORDER BY animalHealth_Table.dueDate;"

            ds_ProcedureVaccinationReminders = ExecuteDataSet(sSQL_Select, dtProcedureReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetProcedureVaccinationReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ProcedureVaccinationReminders

    End Function

    ''' <summary>
    ''' Returns one animal's procedure rows with the given status, for example Pending or Complete,
    ''' ordered by due date.
    ''' </summary>
    Public Function GetProceduresByID(dtProcedureReminders As String, s_animalID As Integer, status As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_ProceduresByID As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, animalID, status, actionDate, dueDate, type, kind, clinic, veterinarian, notes " & "from animalHealth_Table " & "WHERE type = " & sqlStr("Procedure") & " " & "AND animalID = " & s_animalID & " " & "AND status = " & sqlStr(status) & " " & "ORDER BY animalHealth_Table.dueDate;"

            ds_ProceduresByID = ExecuteDataSet(sSQL_Select, dtProcedureReminders, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetProceduresByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_ProceduresByID

    End Function

    ''' <summary>
    ''' Returns one animal's vaccination rows, with the status taken from the global
    ''' g_radioButtonSelected instead of a parameter, so that global must hold the wanted status
    ''' text before the call.
    ''' </summary>
    Public Function GetVaccinationStatusByID(dtVaccinations As String, s_animalID As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sSQL_Select As String = String.Empty
        Dim ds_Vaccinations As DataSet = Nothing

        Try
            sSQL_Select = "SELECT ID, animalID, status, actionDate, dueDate, type, kind, clinic, veterinarian, notes " & "from animalHealth_Table " & "WHERE type = " & sqlStr("Vaccination") & " " & "AND animalID = " & s_animalID & " " & "AND status = " & sqlStr(g_radioButtonSelected) & " " & "ORDER BY animalHealth_Table.dueDate;"

            ds_Vaccinations = ExecuteDataSet(sSQL_Select, dtVaccinations, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: healthDB.GetVaccinationStatusByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL_Select & " : " & g_connShelterConnectionString)
        End Try
        Return ds_Vaccinations

    End Function


End Module
