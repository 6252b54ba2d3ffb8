''' <summary>
''' Reads and writes meds_Table rows for the current rescue and animal by building each SQL
''' statement as a string and passing it to DataAccess.ExecuteNonQuery or DataAccess.ExecuteDataSet.
''' Most methods take their keys from the shared globals g_rescueID, g_animalID, g_animalName and
''' g_recordID rather than from parameters, so callers must set those first. A row is inserted with
''' an administered flag of 1 or 0. Rows with 0 appear in the due-date and schedule queries until
''' UpdateMedReminders sets the flag to 1, after which they appear in GetMedsTaken. Every method
''' catches exceptions, logs the message, the stack trace and the SQL built so far, and returns
''' whatever result had been set before the failure.
''' </summary>
Module medsDB
    ''' <summary>
    ''' Builds one reminder row from two sources. Prescription-wide values (entry date and user,
    ''' medicine, dosage, notes, vet, clinic) come from prescription, and per-dose values (acronym,
    ''' record number, due date, administered state and user, monthly flag) come from medReminder.
    ''' Returns True only when ExecuteNonQuery reports success.
    ''' </summary>
    Public Function InsertMedReminder(prescription As cPrescription, medReminder As cMed) As Boolean
        cultureSpecificDateFormat("USA")

        ' True becomes 1 and False becomes 0, matching the integer tests administered = 0 and
        ' administered = 1 used by the queries below.
        Dim q_monthlyMed As Integer = IIf(medReminder.monthlyMed.Equals(True), 1, 0)
        Dim q_administered As Integer = IIf(medReminder.administered.Equals(True), 1, 0)

        ' Save a new meds_Table record to the database.
        Dim sql As String = String.Empty
        ' Starts False so that a thrown exception makes the method return False.
        Dim bAdded As Boolean = False
        Try
            ' write the add SQL statement
            sql = "INSERT INTO meds_Table(rescueID, rescueAcronym, dateEntered, enteredBy, prescriptionRecordNo, animalID, animalName, medicineName, dueDate, thisDosageAndPrescription, notes, administered, dateAdministered, veterinarian, clinic, administeredBy, monthlyMed) VALUES (" & g_rescueID & " , " & sqlStr(medReminder.rescueAcronym) & " , " & sqlStr(prescription.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(prescription.enteredBy) & " , " & sqlStr(medReminder.prescriptionRecordNo) & " , " & g_animalID & " , " & sqlStr(g_animalName) & " , " & sqlStr(prescription.medicineName) & " , " & sqlStr(medReminder.dueDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(prescription.thisDosageAndPrescription) & " , " & sqlStr(prescription.notes) & " , " & q_administered & " , " & sqlStr(medReminder.dateAdministered.ToString("yyyy-MM-dd")) & " , " & sqlStr(prescription.veterinarian) & " , " & sqlStr(prescription.clinic) & " , " & sqlStr(medReminder.administeredBy) & " , " & q_monthlyMed & ")"

            ' execute the add med
            bAdded = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            ' The log includes sql, but if the exception is thrown while the string is being
            ' built, sql is still empty and the log shows no statement.
            WriteErrorLog("Error occurred: medsDB.InsertMedReminder: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bAdded

    End Function

    ''' <summary>
    ''' Inserts the same column set as InsertMedReminder, except monthlyMed, with every value taken
    ''' from the single cMed. The monthlyMed column is never written by this insert.
    ''' </summary>
    Public Function InsertMed(med As cMed) As Boolean

        cultureSpecificDateFormat("USA")

        ' Same 1/0 encoding as in InsertMedReminder, so rows from both inserts are found by the
        ' same administered filters.
        Dim q_administered As Integer = IIf(med.administered.Equals(True), 1, 0)

        ' Save a new meds_Table record to the database.
        Dim sql As String = String.Empty
        Dim bAdded As Boolean = False
        Try
            ' write the add SQL statement
            sql = "INSERT INTO meds_Table(rescueID, rescueAcronym, dateEntered, enteredBy, prescriptionRecordNo, animalID, animalName, medicineName, dueDate, thisDosageAndPrescription, notes, administered, dateAdministered, veterinarian, clinic, administeredBy) VALUES (" & g_rescueID & " , " & sqlStr(med.rescueAcronym) & " , " & sqlStr(med.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(med.enteredBy) & " , " & sqlStr(med.prescriptionRecordNo) & " , " & g_animalID & " , " & sqlStr(g_animalName) & " , " & sqlStr(med.medicineName) & " , " & sqlStr(med.dueDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(med.thisDosageAndPrescription) & " , " & sqlStr(med.notes) & " , " & q_administered & " , " & sqlStr(med.dateAdministered.ToString("yyyy-MM-dd")) & " , " & sqlStr(med.veterinarian) & " , " & sqlStr(med.clinic) & " , " & sqlStr(med.administeredBy) & ")"

            ' execute the add med
            bAdded = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.InsertMed: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bAdded

    End Function

    ''' <summary>
    ''' Lists the reminders still outstanding for one day. A row qualifies when it is due on s_Date,
    ''' has administered 0, belongs to an available animal in the current rescue, and is sorted by
    ''' animal name. dtMedReminders is passed straight through to ExecuteDataSet, and the method
    ''' returns Nothing on failure.
    ''' </summary>
    Public Function GetMedRemindersPopulate(dtMedReminders As String, s_Date As Date) As DataSet
        cultureSpecificDateFormat("USA")

        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' s_Date is formatted as yyyy-MM-dd, so its time of day is dropped and the match is an
            ' equality on the date string alone; a row due the next day is not returned.
            sql = "SELECT meds_Table.ID, animals_Table.animalName, animals_Table.animal, meds_Table.medicineName, meds_Table.thisDosageAndPrescription, meds_Table.notes " &
                    "FROM meds_Table inner JOIN animals_Table on meds_Table.animalID = animals_Table.ID " &
                    "WHERE meds_Table.dueDate = " & sqlStr(s_Date.ToString("yyyy-MM-dd")) & " AND animals_Table.available = 1 " &
                    " AND animals_Table.rescueID = " & g_rescueID &
                    " AND meds_Table.administered = 0 " &
                    " ORDER BY animals_Table.animalName"

            ds = DataAccess.ExecuteDataSet(sql, dtMedReminders, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.GetMedRemindersPopulate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the current animal's pending meds (administered 0), ordered by due date and then
    ''' medicine name. The inner join drops any meds row whose animalID has no animals_Table row.
    ''' </summary>
    Public Function GetMedsSchedulePopulate(dtMeds As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sql = "SELECT meds_Table.ID, meds_Table.dueDate, meds_Table.medicineName, meds_Table.thisDosageAndPrescription, meds_Table.notes" &
                                            " FROM animals_Table INNER JOIN meds_Table ON animals_Table.ID = meds_Table.animalID" &
                                            " WHERE meds_Table.administered = 0 " &
                                            " AND meds_Table.animalID = " & g_animalID &
                                            " ORDER BY meds_Table.dueDate, meds_Table.medicineName;"
            ds = DataAccess.ExecuteDataSet(sql, dtMeds, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.GetMedsSchedulePopulate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Counterpart of GetMedsSchedulePopulate. It returns the current animal's given meds
    ''' (administered 1), ordered by dateAdministered instead of dueDate.
    ''' </summary>
    Public Function GetMedsTaken(dtMeds As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            sql = "SELECT meds_Table.ID, meds_Table.dateAdministered, meds_Table.medicineName, meds_Table.thisDosageAndPrescription, meds_Table.notes" &
                  " FROM animals_Table INNER JOIN meds_Table ON animals_Table.ID = meds_Table.animalID" &
                  " WHERE meds_Table.administered = 1 " &
                  " AND meds_Table.animalID = " & g_animalID &
                  " ORDER BY meds_Table.dateAdministered;"
            ds = DataAccess.ExecuteDataSet(sql, dtMeds, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.GetMedsTaken: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Overwrites the editable details of the row whose ID is g_recordID; the key comes from that
    ''' global, not from med. The row's administered flag, due date, animal and rescue are left
    ''' unchanged, so this does not by itself move a reminder into the taken list.
    ''' </summary>
    Public Function updateMedGiven(med As cMed) As Boolean
        Dim boolUpdated As Boolean = False

        Dim sql As String = String.Empty

        Try
            ' Update the meds_Table record.
            sql = "UPDATE meds_Table SET administeredBy = " & sqlStr(med.administeredBy) &
                  " ,  veterinarian = " & sqlStr(med.veterinarian) &
                  " ,  clinic = " & sqlStr(med.clinic) &
                  " ,  thisDosageAndPrescription = " & sqlStr(med.thisDosageAndPrescription) &
                  " ,  dateAdministered = " & sqlStr(med.dateAdministered.ToString("yyyy-MM-dd")) &
                  " ,  medicineName = " & sqlStr(med.medicineName) &
                  " ,  notes = " & sqlStr(med.notes) &
                  " WHERE ID = " & g_recordID

            boolUpdated = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.updateMedGiven: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return boolUpdated

    End Function

    ''' <summary>
    ''' Sets administered to 1 on the single row g_recordID, which moves it out of the reminder and
    ''' schedule queries and into GetMedsTaken.
    ''' </summary>
    Public Function UpdateMedReminders() As Boolean
        ' flag to complete one reminder
        Dim sql As String = String.Empty
        Dim bUpdated As Boolean = False

        Try
            sql = "UPDATE meds_Table SET administered = 1 " &
                    " WHERE ID = " & g_recordID

            bUpdated = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.UpdateMedReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bUpdated

    End Function

    ''' <summary>
    ''' Sets administered to 1 on the first selectCount IDs in idArray, issuing one UPDATE per ID.
    ''' Updates are not grouped, so rows flagged before a failure stay flagged and a False result
    ''' can mean the update was partial.
    ''' </summary>
    Public Function UpdateMedReminders(idArray As System.Array, selectCount As Integer) As Boolean
        ' flag a selection of reminders as given
        ' Update all selected med reminder records in the database.
        Dim i As Integer
        Dim id As Integer
        id = idArray(id)
        Dim sql As String = String.Empty
        ' Starts True so that a selectCount of 0 (endX = -1, loop body never runs) reports
        ' success.
        Dim bUpdated As Boolean = True

        Try
            Dim endX As Integer = selectCount - 1
            For i = 0 To endX Step 1

                ' write the SQL statement
                sql = "UPDATE meds_Table SET administered = 1 " &
                        " WHERE ID = " & idArray(i)

                ' execute the update SQL statement
                bUpdated = DataAccess.ExecuteNonQuery(sql, "")

                ' Stops at the first update that reports failure, so later IDs are not attempted
                ' and bUpdated keeps that False.
                If Not bUpdated Then
                    Exit For
                End If
            Next

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.UpdateMedReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bUpdated

    End Function

    ''' <summary>
    ''' Deletes the single row whose ID is g_recordID, using the same statement as deleteMed, and
    ''' returns ExecuteNonQuery's result.
    ''' </summary>
    Public Function DeleteMedReminders() As Boolean
        Dim sql As String = String.Empty
        Dim bDeleted As Boolean = True

        Try
            sql = "DELETE from meds_Table" &
                    " WHERE ID = " & g_recordID

            bDeleted = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.DeleteMedReminders: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bDeleted
    End Function

    ''' <summary>
    ''' Matches prescriptionRecordNo rather than ID, so g_recordID must hold a prescription record
    ''' number here. Every row inserted for that prescription is removed in one statement, whether
    ''' it has been administered or not.
    ''' </summary>
    Public Function DeleteMedPrescriptionRecords() As Boolean
        Dim sql As String = String.Empty
        Dim bDeleted As Boolean = False

        Try
            sql = "DELETE from meds_Table" &
                    " WHERE prescriptionRecordNo = " & g_recordID

            bDeleted = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.DeleteMedPrescriptionRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return bDeleted
    End Function

    ''' <summary>
    ''' Deletes the row whose ID is g_recordID, the same as DeleteMedReminders. Its log entry uses
    ''' the label DeleteGivenMed, which is the text to search for in the error log.
    ''' </summary>
    Public Function deleteMed() As Boolean
        Dim sql As String = String.Empty
        Dim boolDeleted As Boolean = False

        Try
            sql = "DELETE from meds_Table" &
                    " WHERE ID = " & g_recordID

            boolDeleted = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.DeleteGivenMed: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return boolDeleted

    End Function

    ''' <summary>
    ''' Returns every column of every meds row for the current animal, given or pending, with no
    ''' ORDER BY, so row order is whatever the database returns.
    ''' </summary>
    Public Function GetAnimalsMedsRecords(dtMeds As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            sql = "SELECT * FROM meds_Table WHERE animalID = " & g_animalID

            ds = DataAccess.ExecuteDataSet(sql, dtMeds, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.GetAnimalsMedsRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns row g_recordID only if it belongs to the current animal and has administered 1. A
    ''' pending row or another animal's row produces no match.
    ''' </summary>
    Public Function GetSingleMedRecord(dtMeds As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            sql = "SELECT * FROM meds_Table" &
                        " WHERE animalID = " & g_animalID &
                        " AND administered = 1 " &
                        " AND ID = " & g_recordID

            ds = DataAccess.ExecuteDataSet(sql, dtMeds, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medsDB.GetSingleMedRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
        End Try

        Return ds

    End Function

End Module
