''' <summary>
''' Stores, changes and reads the milestone rows in animalMilestones_Table, where each row is one
''' event in an animal's history. Every function builds its SQL as one concatenated string and
''' passes it to DataAccess.ExecuteNonQuery or ExecuteDataSet. On an exception, most functions write
''' the message, stack trace and SQL to the error log and then return the value they started with
''' instead of raising. Many functions take their keys from shared globals such as g_rescueID,
''' g_animalID, g_recordID, g_animalIDs, g_peopleIDs and g_personID, so callers must set those
''' first. validateSequencing and CanDeleteMilestone judge whether a proposed date or deletion keeps
''' the non-Note milestones in date order, and updateAnimalRecordAfterCUDMilestone reads the stored
''' history back and hands the status, last milestone and location to animalsDB.
''' </summary>
Module animalMilestoneDB

    ''' <summary>
    ''' Writes one new row from the passed object and returns what ExecuteNonQuery reports, or False
    ''' when building or running the statement throws. The column list and the values list each have
    ''' 22 entries in matching order, so a new column must go in at the same position in both. Text
    ''' columns, including personID and animalID, go through CommonHelper.sqlStr, while rescueID,
    ''' the birth-date flag, fee and amount are joined as bare numbers. dateEntered keeps the time
    ''' to the second, and milestoneDate and strandDate keep only the day.
    ''' </summary>
    Public Function InsertAnimalMilestone(animalMilestone As cAnimalMilestones) As Boolean

        ' Called first in every method that formats dates or amounts into SQL.
        CommonHelper.cultureSpecificDateFormat("USA")

        ' SQLite has no boolean column type, so the flag is stored as 1 or 0.
        Dim di_actualBirthDate As Integer = IIf(animalMilestone.actualBirthDate.Equals(True), 1, 0)

        ' Stays False if anything before the assignment throws, so a failed build and a failed
        ' execute both report False.
        Dim blnInsertAnimalMilestone As Boolean = False
        ' Declared outside the Try so the Catch can add the statement to the log. The whole
        ' concatenation is assigned in one step, so an exception raised while building it leaves
        ' this empty in the log.
        Dim s_sql As String = String.Empty

        Try
            ' rescueID comes from g_rescueID and not from the passed object, so the row always
            ' belongs to the rescue currently in use.
            s_sql = "INSERT INTO animalMilestones_Table(" &
                        "rescueID, " &
                        "rescueAcronym, " &
                        "dateEntered, " &
                        "enteredBy, " &
                        "milestoneDate, " &
                        "actualBirthDate, " &
                        "personID, " &
                        "animalID, " &
                        "milestoneType, " &
                        "animal, " &
                        "animalName, " &
                        "howAcquired, " &
                        "otherRescue, " &
                        "otherRescueIDNo, " &
                        "fee, " &
                        "amount, " &
                        "whereFound, " &
                        "latitude, " &
                        "longitude, " &
                        "strandDate, " &
                        "problem, " &
                        "notes" &
                        ") VALUES (" &
                            g_rescueID & " , " &
                            CommonHelper.sqlStr(animalMilestone.rescueAcronym) & " , " &
                            CommonHelper.sqlStr(animalMilestone.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                            CommonHelper.sqlStr(animalMilestone.enteredBy) & " , " &
                            CommonHelper.sqlStr(animalMilestone.milestoneDate.ToString("yyyy-MM-dd")) & " , " &
                            di_actualBirthDate & " , " &
                            CommonHelper.sqlStr(animalMilestone.personID) & " , " &
                            CommonHelper.sqlStr(animalMilestone.animalID) & " , " &
                            CommonHelper.sqlStr(animalMilestone.milestoneType) & " , " &
                            CommonHelper.sqlStr(animalMilestone.animal) & " , " &
                            CommonHelper.sqlStr(animalMilestone.animalName) & " , " &
                            CommonHelper.sqlStr(animalMilestone.howAcquired) & " , " &
                            CommonHelper.sqlStr(animalMilestone.otherRescue) & " , " &
                            CommonHelper.sqlStr(animalMilestone.otherRescueIDNo) & " , " &
                            animalMilestone.fee & " , " &
                            animalMilestone.amount & " , " &
                            CommonHelper.sqlStr(animalMilestone.whereFound) & " , " &
                            CommonHelper.sqlStr(animalMilestone.latitude) & " , " &
                            CommonHelper.sqlStr(animalMilestone.longitude) & " , " &
                            CommonHelper.sqlStr(animalMilestone.strandDate.ToString("yyyy-MM-dd")) & " , " &
                            CommonHelper.sqlStr(animalMilestone.problem) & " , " &
                            CommonHelper.sqlStr(animalMilestone.notes) &
                        ")"

            blnInsertAnimalMilestone = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
                ' The log entry carries the method name, the message, the stack trace and then, on
                ' a new line, the SQL. That last part shows the exact values that were sent.
                CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.InsertAnimalMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return blnInsertAnimalMilestone

    End Function

    ''' <summary>
    ''' Changes only date, birth-date flag, amount, person and notes. Type, animal and acquisition
    ''' details stay as stored.
    ''' </summary>
    Public Function UpdateAnimalMilestone(animalMilestone As cAnimalMilestones, s_recordId As Long) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")

        ' The row to change is picked only by s_recordId. Nothing in the passed object selects it.
        Dim blnUpdateAnimalMilestone As Boolean = False
        Dim s_sql As String = String.Empty
        ' Converted the same way as in InsertAnimalMilestone: True gives 1, and anything else
        ' gives 0.
        Dim di_actualBirthDate As Integer = IIf(animalMilestone.actualBirthDate.Equals(True), 1, 0)

        Try
            ' personID goes in without quotes here, while InsertAnimalMilestone quotes it through
            ' sqlStr. If s_recordId matches no row, the statement changes nothing.
            s_sql = "UPDATE animalMilestones_Table" &
                    " SET" &
                        " milestoneDate = " & CommonHelper.sqlStr(animalMilestone.milestoneDate.ToString("yyyy-MM-dd")) & " , " &
                        " actualBirthDate = " & di_actualBirthDate & " , " &
                        " amount = " & animalMilestone.amount & " , " &
                        " personID = " & animalMilestone.personID & " , " &
                        " notes = " & CommonHelper.sqlStr(animalMilestone.notes) &
                        " WHERE ID = " & s_recordId

            blnUpdateAnimalMilestone = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return blnUpdateAnimalMilestone

    End Function

    ''' <summary>
    ''' The row and person come from g_recordID and g_peopleIDs(0), not from the passed object. Both
    ''' must be set by the caller. An empty g_peopleIDs raises, and the exception is logged and the
    ''' call returns False.
    ''' </summary>
    Public Function UpdateIntakeMilestone(intakeMilestone As cAnimalMilestones) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim blnUpdateAnimalMilestone As Boolean = False
        Dim s_sql As String = String.Empty

        Try
            ' Besides the columns UpdateAnimalMilestone writes, this also rewrites fee,
            ' howAcquired, otherRescue and otherRescueIDNo. It leaves actualBirthDate as stored.
            s_sql = "UPDATE animalMilestones_Table" &
                    " SET" &
                        " milestoneDate = " & CommonHelper.sqlStr(intakeMilestone.milestoneDate.ToString("yyyy-MM-dd")) & " , " &
                        " amount = " & intakeMilestone.amount & " , " &
                        " fee = " & intakeMilestone.fee & " , " &
                        " howAcquired = " & CommonHelper.sqlStr(intakeMilestone.howAcquired) & " , " &
                        " otherRescue = " & CommonHelper.sqlStr(intakeMilestone.otherRescue) & " , " &
                        " otherRescueIDNo = " & CommonHelper.sqlStr(intakeMilestone.otherRescueIDNo) & " , " &
                        " notes = " & CommonHelper.sqlStr(intakeMilestone.notes) & " , " &
                        " personID = " & g_peopleIDs(0) &
                        " WHERE ID = " & g_recordID

            blnUpdateAnimalMilestone = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateIntakeMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return blnUpdateAnimalMilestone

    End Function

    ''' <summary>
    ''' Removes one row by its primary key and returns the ExecuteNonQuery result. It checks nothing
    ''' itself: CanDeleteMilestone judges separately whether the row may go, and
    ''' updateAnimalRecordAfterCUDMilestone recomputes the animal's stored summary separately.
    ''' </summary>
    Public Function DeleteAnimalMilestone(s_recordId As Long) As Boolean

        Dim blnDeleteAnimalMilestone As Boolean = False
        Dim s_sql As String = String.Empty

        Try
            ' No date or amount is formatted here, so no culture call comes before this statement,
            ' unlike the insert and update methods.
            s_sql = "DELETE from animalMilestones_Table" &
                        " WHERE ID = " & s_recordId

            blnDeleteAnimalMilestone = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.DeleteAnimalMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return blnDeleteAnimalMilestone

    End Function

    ''' <summary>
    ''' Moves every milestone of one person to another person. There is no rescueID filter, so rows
    ''' of all rescues move.
    ''' </summary>
    Public Function TransferAnimalMilestones(personTransferredTo As cPeople, s_peopleId As Integer) As Boolean

        ' Only the ID of personTransferredTo is used. Its other fields play no part.
        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try
            ' Both IDs are joined as bare integers. If the old person has no milestones, no row
            ' changes. If both IDs are equal, every row keeps its person.
            s_sql = "UPDATE animalMilestones_Table" &
                    " SET personID = " & personTransferredTo.ID &
                    " WHERE personID = " & s_peopleId

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.transferAnimalMilestoneRecords: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Same insert as InsertAnimalMilestone except that actualBirthDate is not written and personID
    ''' and animalID go in unquoted.
    ''' </summary>
    Public Function InsertAnimalMilestoneForSingleAnimal(animalMilestone As cAnimalMilestones) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim success As Boolean = True
        Dim s_sql As String = String.Empty

        Try
            ' Here each list has 21 entries because actualBirthDate is left out, and the order
            ' must still match position for position.
            s_sql = "INSERT INTO animalMilestones_Table(" &
                        "rescueID, " &
                        "rescueAcronym, " &
                        "dateEntered, " &
                        "enteredBy, " &
                        "milestoneDate, " &
                        "personID, " &
                        "animalID, " &
                        "milestoneType, " &
                        "animal, " &
                        "animalName, " &
                        "howAcquired, " &
                        "otherRescue, " &
                        "otherRescueIDNo, " &
                        "fee, " &
                        "amount, " &
                        "whereFound, " &
                        "latitude, " &
                        "longitude, " &
                        "strandDate, " &
                        "problem, " &
                        "notes" &
                        ") VALUES (" &
                            g_rescueID & " , " &
                            CommonHelper.sqlStr(animalMilestone.rescueAcronym) & " , " &
                            CommonHelper.sqlStr(animalMilestone.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                            CommonHelper.sqlStr(animalMilestone.enteredBy) & " , " &
                            CommonHelper.sqlStr(animalMilestone.milestoneDate.ToString("yyyy-MM-dd")) & " , " &
                            animalMilestone.personID & " , " &
                            animalMilestone.animalID & " , " &
                            CommonHelper.sqlStr(animalMilestone.milestoneType) & " , " &
                            CommonHelper.sqlStr(animalMilestone.animal) & " , " &
                            CommonHelper.sqlStr(animalMilestone.animalName) & " , " &
                            CommonHelper.sqlStr(animalMilestone.howAcquired) & " , " &
                            CommonHelper.sqlStr(animalMilestone.otherRescue) & " , " &
                            CommonHelper.sqlStr(animalMilestone.otherRescueIDNo) & " , " &
                            animalMilestone.fee & " , " &
                            animalMilestone.amount & " , " &
                            CommonHelper.sqlStr(animalMilestone.whereFound) & " , " &
                            CommonHelper.sqlStr(animalMilestone.latitude) & " , " &
                            CommonHelper.sqlStr(animalMilestone.longitude) & " , " &
                            CommonHelper.sqlStr(animalMilestone.strandDate.ToString("yyyy-MM-dd")) & " , " &
                            CommonHelper.sqlStr(animalMilestone.problem) & " , " &
                            CommonHelper.sqlStr(animalMilestone.notes) &
                        ")"

            success = DataAccess.ExecuteNonQuery(s_sql, "")

            If success = False Then Return success

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.InsertAnimalMilestoneForSingleAnimal: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Limited to the current rescue. Rows are in date order, with same-day rows in ID order.
    ''' </summary>
    Public Function GetAnimalMilestonesByAnimalId(dtAnimalMilestones As String, s_animalId As Integer) As System.Data.DataSet

        ' The rows come back in the DataSet table named by dtAnimalMilestones, and callers read
        ' them with Tables(that name), as GetBirthDateOfASingleAnimal does with its fixed name.
        ' When the query throws, the function returns Nothing, not an empty DataSet.
        Dim ds_animalMilestones As System.Data.DataSet = Nothing
        Dim s_sql As String = String.Empty

        Try
            ' Includes Notes and every column. The query filters on both rescue and animal, while
            ' GetMilestoneRecsForSingleAnimal filters on the animal only.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE rescueID = " & g_rescueID &
                    " AND animalID = " & s_animalId &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestonesByAnimalId: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Returns the five columns UpdateAnimalMilestone writes, plus dateEntered, enteredBy and
    ''' milestoneType, for the single row with this ID. There is no rescue filter, and an unknown ID
    ''' gives no rows.
    ''' </summary>
    Public Function GetSingleAnimalMilestone(dtAnimalMilestoneRec As String, s_recordId As Long) As System.Data.DataSet

        Dim ds_animalMilestone As System.Data.DataSet = Nothing
        Dim s_sql As String = String.Empty

        Try
            s_sql = "SELECT dateEntered, enteredBy, milestoneType, actualBirthDate, amount, personID, notes, milestoneDate" &
                    " FROM animalMilestones_Table" &
                    " WHERE ID = " & s_recordId

            ds_animalMilestone = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestoneRec, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetSingleAnimalMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestone

    End Function

    ''' <summary>
    ''' Gives one milestone together with its animal. animals_Table.ID comes back as ID, and the
    ''' milestone's own key is renamed MilestoneID so the two do not clash. animals_Table.animalID
    ''' is a separate column of the animal table. If the milestone's animal row is missing, the
    ''' inner join returns no rows.
    ''' </summary>
    Public Function GetInfoForPeopleMilestoneDetail(dtAnimalMilestoneRec As String, s_recordId As Long) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim dsMilestone As System.Data.DataSet = Nothing

        Try
            ' The milestone's animalID holds the animals_Table.ID key, which is why the join
            ' matches it against that column.
            s_sql = "SELECT animals_Table.ID, animals_Table.animalID, animalMilestones_Table.ID As MilestoneID, animalMilestones_Table.milestoneType, " &
                    "animalMilestones_Table.amount, animalMilestones_Table.notes, animalMilestones_Table.milestoneDate, animals_Table.animal, " &
                    "animals_Table.animalName, animals_Table.breed" &
                    " FROM animalMilestones_Table INNER JOIN animals_Table on animalMilestones_Table.animalID = animals_Table.ID" &
                    " WHERE animalMilestones_Table.ID = " & s_recordId
            dsMilestone = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestoneRec, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetInfoForPeopleMilestoneDetail: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return dsMilestone

    End Function

    ''' <summary>
    ''' Returns every column of the one row with this ID, with no rescue filter. An exception gives
    ''' Nothing, and an unknown ID gives no rows.
    ''' </summary>
    Public Function GetAllColumnsOfSingleAnimalMilestone(dtAnimalMilestoneRec As String, recordId As Long) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestone As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE ID = " & recordId

            ds_animalMilestone = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestoneRec, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAllColumnsOfSingleAnimalMilestone " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestone

    End Function

    ''' <summary>
    ''' Lists an animal's milestones with the person's name on each row. The milestoneID and
    ''' peopleID aliases keep the two ID columns apart. No rescue filter is applied, and Notes are
    ''' included whenever their person row exists.
    ''' </summary>
    Public Function GetSpecificAnimalMilestoneColumns(dtAnimalMilestones As String) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            ' Inner join: milestones whose personID has no people_Table row are left out. The
            ' animal comes from g_animalID.
            s_sql = "SELECT animalMilestones_Table.ID As milestoneID, people_Table.ID As peopleID," &
                        " animalMilestones_Table.milestoneDate, animalMilestones_Table.milestoneType, people_Table.firstName, people_Table.lastName, " &
                        "animalMilestones_Table.notes" &
                         " FROM animalMilestones_Table" &
                         " INNER JOIN people_Table" &
                         " ON animalMilestones_Table.personID = people_Table.ID" &
                         " WHERE animalMilestones_Table.animalID = " & g_animalID &
                         " ORDER BY animalMilestones_Table.milestoneDate, animalMilestones_Table.ID;"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetSpecificAnimalMilestoneColumns: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Every milestone except Notes for one animal, in date order.
    ''' </summary>
    Public Function GetMilestoneRecsForSingleAnimal(dtAnimalMilestoneRec As String, s_animalId As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            ' The Note filter is a plain text comparison, so only rows whose type reads Note are
            ' dropped. Unlike GetAnimalMilestonesByAnimalId, this query has no rescue filter.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & s_animalId &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Note") &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestoneRec, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetMilestoneRecsForSingleAnimal: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' The argument is late-bound, and its externalID must convert to the animal's ID. The row is
    ''' read outside the Try, so a failed query or an animal with no Birth milestone raises to the
    ''' caller. The 1900-01-01 starting value is never returned.
    ''' </summary>
    Public Function GetBirthDateOfASingleAnimal(rescueGroupsAnimal As Object) As Date

        ' The string literal is converted to a Date when it is assigned. ds_milestones starts as
        ' an empty DataSet rather than Nothing. If the query throws, Tables finds no table of that
        ' name and returns Nothing, and the Rows access after the Try then raises to the caller.
        Dim d_dateOfBirth As Date = "1900-01-01"
        Dim s_sql As String = String.Empty
        Dim ds_milestones As New DataSet

        Try
            ' CLng converts the late-bound externalID, and a value that cannot convert throws
            ' inside the Try and is logged. No ORDER BY is given, so if an animal has more than
            ' one Birth row, row 0 is whichever row the database returns first.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & CLng(rescueGroupsAnimal.externalID) &
                    " AND milestoneType = " & CommonHelper.sqlStr("Birth")

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, "dtAnimalMilestoneRec", "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetBirthDateOfASingleAnimal: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        ' Rows(0) raises on an empty table, which is how a missing Birth milestone reaches the
        ' caller. The Object in the cell is converted to Date on assignment.
        d_dateOfBirth = ds_milestones.Tables("dtAnimalMilestoneRec").Rows(0).Item("milestoneDate")

        Return d_dateOfBirth

    End Function

    ''' <summary>
    ''' Same lookup as GetBirthDateOfASingleAnimal, keyed on the late-bound internal member of the
    ''' argument.
    ''' </summary>
    Public Function GetBirthDateOfASingleAnimalForPetfinder(petfinderAnimal As Object) As Date

        ' Starts from the same empty DataSet as GetBirthDateOfASingleAnimal, with the same result
        ' when the query fails: the row lookup after the Try raises.
        Dim d_dateOfBirth As Date = "1900-01-01"
        Dim s_sql As String = String.Empty
        Dim ds_milestones As New DataSet

        Try
            ' CLng converts the late-bound internal member. The rest of the query is the same as
            ' in GetBirthDateOfASingleAnimal.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & CLng(petfinderAnimal.internal) &
                    " AND milestoneType = " & CommonHelper.sqlStr("Birth")

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, "dtAnimalMilestoneRec", "")

        Catch ex As Exception
            ' Both birth-date lookups log under the name GetBirthDateOfASingleAnimal, so a
            ' matching log line can come from either one.
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetBirthDateOfASingleAnimal: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        d_dateOfBirth = ds_milestones.Tables("dtAnimalMilestoneRec").Rows(0).Item("milestoneDate")

        Return d_dateOfBirth

    End Function

    ''' <summary>
    ''' Every milestone of every animal in the current rescue. The rescue filter is applied on
    ''' animals_Table.
    ''' </summary>
    Public Function GetRecsForAnimalSearch(dtAnimalMilestones As String) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            ' The query starts from animals_Table, so a milestone whose animalID has no animal row
            ' is dropped. Rows are sorted by date and then milestone ID across all animals, so one
            ' animal's rows are mixed in with those of other animals.
            s_sql = "SELECT animalMilestones_Table.ID, animalMilestones_Table.animalID, animalMilestones_Table.milestoneDate," &
                        " animalMilestones_Table.milestoneType, animals_Table.animalName, animals_Table.animal, " &
                        "animalMilestones_table.howAcquired, animalMilestones_Table.otherRescue, animalMilestones_Table.otherRescueIDNo, " &
                        "animalMilestones_Table.notes" &
                        " FROM animals_Table" &
                        " INNER JOIN animalMilestones_Table" &
                        " ON animals_Table.ID = animalMilestones_Table.animalID" &
                        " WHERE animals_Table.rescueID = " & g_rescueID &
                        " ORDER BY animalMilestones_Table.milestoneDate, animalMilestones_Table.ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetRecsForAnimalSearch " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Returns all columns of every milestone of the current rescue, Notes included. There is no
    ''' ORDER BY, so the row order is whatever the database returns.
    ''' </summary>
    Public Function GetAnimalMilestones(dtMilestoneRecs As String) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestone As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE rescueID = " & g_rescueID

            ds_milestone = DataAccess.ExecuteDataSet(s_sql, dtMilestoneRecs, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestones: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestone

    End Function

    ''' <summary>
    ''' Matches exactly the type text passed in, limited to the current rescue, with every column
    ''' and no ordering. The first parameter only names the result table.
    ''' </summary>
    Public Function GetAnimalMilestonesByMilestoneType(dtSurrenders As String, s_milestoneType As String) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT *" & _
                    " FROM animalMilestones_Table " & _
                    " WHERE milestoneType = " & CommonHelper.sqlStr(s_milestoneType) & _
                    " AND rescueID = " & g_rescueID
            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtSurrenders, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestonesByMilestoneType: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Uses the same type match, but for one animal and with no rescue filter. Rows are unordered,
    ''' so a caller that wants the first or the latest must sort them itself.
    ''' </summary>
    Public Function GetAnimalMilestonesByMilestoneTypeAnimalId(dtIntakes As String, s_milestoneType As String, s_animalId As Long) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table " &
                    " WHERE milestoneType = " & CommonHelper.sqlStr(s_milestoneType) &
                    " AND animalID = " & s_animalId
            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtIntakes, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestonesByMilestoneTypeAnimalId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Returns only type and date, in sequence order, with Notes included. Unlike
    ''' getRecsToDetermineDeletion and CanDeleteMilestone, nothing is filtered out.
    ''' </summary>
    Public Function GetAnimalMilestonesTypeByAnimalId(dtMilestones As String, s_animalId As Long) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT milestoneType, milestoneDate" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & s_animalId &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestonesTypeByAnimalId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Returns a person's milestones from every rescue, each with the animal's kind and name. The
    ''' inner join drops rows whose animalID has no animal row, so GetAnimalMilestoneRecords can
    ''' return more rows for the same person.
    ''' </summary>
    Public Function GetRecordsForProfile(dtMilestone As String, s_peopleID As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT animalMilestones_Table.ID, animalMilestones_Table.milestoneDate, animalMilestones_Table.milestoneType, animalMilestones_Table.amount," &
                        " animals_Table.animal, animals_Table.animalName, animalMilestones_Table.notes" &
                        " FROM animalMilestones_Table" &
                        " INNER JOIN animals_Table" &
                        " ON animalMilestones_Table.animalID = animals_Table.ID" &
                        " WHERE animalMilestones_Table.personID = " & s_peopleID &
                        " ORDER BY animalMilestones_Table.milestoneDate, animalMilestones_Table.ID"

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, dtMilestone, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetRecordsForProfile: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestones

    End Function

    ''' <summary>
    ''' Renames every milestone of the given type for this animal, not just one row.
    ''' </summary>
    Public Function UpdateAnimalMilestoneByMilestoneTypeAnimalId(s_milestoneTypeUpdate As String, s_milestoneType As String, s_animalID As Long) As Boolean

        ' Worked: with two Foster rows for animal 7, a call with ("Adoption", "Foster", 7) turns
        ' both rows into Adoption. If no row has the old type, nothing changes. animals_Table is
        ' not refreshed here.
        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try
            s_sql = "Update animalMilestones_Table" &
                    " SET milestoneType = " & CommonHelper.sqlStr(s_milestoneTypeUpdate) &
                    " WHERE milestoneType = " & CommonHelper.sqlStr(s_milestoneType) &
                    " AND animalID = " & s_animalID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalMilestoneByMilestoneTypeAnimalId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Sets person, amount and notes on every milestone of the given type for this animal.
    ''' </summary>
    Public Function UpdateAnimalMilestoneByMilestoneTypeAnimalId(s_personID As Long, s_amount As Decimal, s_combinedNotes As String, s_animalID As Long, s_milestoneType As String) As Boolean

        ' notes is replaced by s_combinedNotes, not added to, so a caller that wants to keep the
        ' old text must include it. Every matching row gets the same person, amount and notes.
        Dim s_sql As String = String.Empty
        Dim success As String = False

        Try
            ' personID and amount are joined as bare numbers. The type match is an exact text
            ' comparison.
            s_sql = "Update animalMilestones_Table" &
                    " SET" &
                        " personID = " & s_personID & " , " &
                        " amount = " & s_amount & " , " &
                        " notes = " & CommonHelper.sqlStr(s_combinedNotes) &
                        " WHERE animalID = " & s_animalID &
                        " AND milestoneType = " & CommonHelper.sqlStr(s_milestoneType)

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalMilestoneByMilestoneTypeAnimalId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Sets one named column of one row to a quoted text value. Worked: ("notes", "x", 12) produces
    ''' SET notes = sqlStr("x") WHERE ID = 12. The function returns False both when the name is
    ''' rejected and when ExecuteNonQuery reports failure, so the result alone does not tell the two
    ''' apart.
    ''' </summary>
    Public Function UpdateAnimalMilestoneByMilestoneId(s_fieldName As String, s_fieldValue As String, s_milestoneID As Long) As Boolean

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try
            ' The field name is joined into the SQL as a column name, so only a bare identifier is
            ' accepted, such as notes or otherRescueIDNo. Anything containing spaces, quotes or
            ' punctuation returns False and no SQL is run.
            If Not System.Text.RegularExpressions.Regex.IsMatch(s_fieldName, "^[A-Za-z_][A-Za-z0-9_]*$") Then Return False

            s_sql = "UPDATE animalMilestones_Table" &
                    " SET " & s_fieldName & " = " & CommonHelper.sqlStr(s_fieldValue) &
                    " WHERE ID = " & s_milestoneID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalMilestoneByMilestoneId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' The numeric counterpart of the String overload, chosen when the value passed is a Decimal.
    ''' Worked: ("amount", 25.5, 12) produces SET amount = 25.5 WHERE ID = 12. The pattern also
    ''' rejects a name that starts with a digit, such as 2fee, because the first character must be a
    ''' letter or underscore.
    ''' </summary>
    Public Function UpdateAnimalMilestoneByMilestoneId(s_fieldName As String, s_fieldValue As Decimal, s_milestoneID As Long) As Boolean

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try
            ' Same identifier check as the String overload. The value is joined unquoted as a
            ' number.
            If Not System.Text.RegularExpressions.Regex.IsMatch(s_fieldName, "^[A-Za-z_][A-Za-z0-9_]*$") Then Return False

            s_sql = "UPDATE animalMilestones_Table" &
                    " SET " & s_fieldName & " = " & s_fieldValue &
                    " WHERE ID = " & s_milestoneID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalMilestoneByMilestoneId: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Returns the milestones of one type whose date falls between beginDate and endDate, both days
    ''' included. For example, 2023-01-01 to 2023-01-31 includes both the 1st and the 31st. "All"
    ''' turns off the species filter. Any milestone value not listed in the cases, such as Birth or
    ''' Note, leaves s_sql empty.
    ''' </summary>
    Public Function GetRecordsToFulfillQuery(dtMilestoneQueryRecs As String, s_milestone As String, animalSingular As String, beginDate As Date, endDate As Date) As System.Data.DataSet

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim s_sql As String = String.Empty
        Dim ds_milestoneRecs As System.Data.DataSet = Nothing

        Try
            ' The milestone type picks the branch. All four queries select the same seventeen
            ' columns and sort the same way. They differ only in whether animals_Table.animal is
            ' filtered.
            Select Case s_milestone
                Case "Intake", "ReIntake"
                    ' This branch is chosen by the shared
                    ' cMilestoneQueryScreenVariables.animalSingular, but the Case Else query
                    ' filters on the animalSingular parameter. For Intake and ReIntake, the two
                    ' must therefore name the same species.
                    Select Case cMilestoneQueryScreenVariables.animalSingular
                        Case "All"
                            ' The inner joins drop any milestone whose personID or animalID has no
                            ' matching row in people_Table or animals_Table.
                            s_sql = "SELECT animalMilestones_Table.ID As ID, animals_Table.ID As animalID, animalMilestones_Table.personID," &
                                        " animalMilestones_Table.milestoneDate, animals_Table.animalName, animals_Table.animal," &
                                        " animalMilestones_Table.milestoneType, animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue," &
                                        " people_Table.lastName, people_Table.firstName, people_Table.phone, people_Table.email, animalMilestones_Table.fee," &
                                        " animalMilestones_Table.amount, animalMilestones_Table.notes as notes, animals_Table.dateOfBirth" &
                                        " FROM animals_Table" &
                                        " INNER JOIN" &
                                        " (people_Table INNER JOIN animalMilestones_Table" &
                                        " ON people_Table.ID = animalMilestones_Table.personID)" &
                                        " ON animals_Table.ID = animalMilestones_Table.animalID" &
                                        " WHERE animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr(s_milestone) &
                                        " AND animalMilestones_Table.milestoneDate >= " & CommonHelper.sqlStr(beginDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.milestoneDate <= " & CommonHelper.sqlStr(endDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.rescueID = " & g_rescueID &
                                        " ORDER BY animalMilestones_Table.milestoneDate, lower(animals_Table.animalName);"
                        Case Else
                            ' Both bounds are sent as yyyy-MM-dd text, the same form the insert
                            ' methods write milestoneDate in, so the text comparison follows date
                            ' order. The time of day on endDate is dropped, which is why the whole
                            ' last day is included.
                            s_sql = "SELECT animalMilestones_Table.ID As ID, animals_Table.ID As animalID, animalMilestones_Table.personID," &
                                        " animalMilestones_Table.milestoneDate, animals_Table.animalName, animals_Table.animal" &
                                        ", animalMilestones_Table.milestoneType," &
                                        " animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue," &
                                        " people_Table.lastName, people_table.firstName, people_Table.phone, people_Table.email, animalMilestones_Table.fee," &
                                        " animalMilestones_Table.amount, animalMilestones_Table.notes as notes, animals_Table.dateOfBirth" &
                                        " FROM animals_Table" &
                                        " INNER JOIN" &
                                        " (people_Table INNER JOIN animalMilestones_Table" &
                                        " ON people_Table.ID = animalMilestones_Table.personID)" &
                                        " ON animals_Table.ID = animalMilestones_Table.animalID" &
                                        " WHERE animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr(s_milestone) &
                                        " AND animals_Table.animal = " & CommonHelper.sqlStr(animalSingular) &
                                        " AND animalMilestones_Table.milestoneDate >= " & CommonHelper.sqlStr(beginDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.milestoneDate <= " & CommonHelper.sqlStr(endDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.rescueID = " & g_rescueID &
                                        " ORDER BY animalMilestones_Table.milestoneDate, lower(animals_Table.animalName);"
                    End Select

                ' These types use the same query shape as Intake. The species filter here comes
                ' from the animalSingular parameter.
                Case "Adoption", "Adoption Return",
                "Lost", "Found",
                "Released", "Death", "Returned to Owner",
                "Foster", "Foster Return", "Transfer"

                    Select Case animalSingular
                        Case "All"
                            ' Same-day rows sort by lower-cased name. For example, bella comes
                            ' before Max, even though a plain text comparison would put the
                            ' uppercase M first.
                            s_sql = "SELECT animalMilestones_Table.ID As ID, animals_Table.ID As animalID, animalMilestones_Table.personID," &
                                        " animalMilestones_Table.milestoneDate, animals_Table.animalName, animals_Table.animal, animalMilestones_Table.milestoneType," &
                                        " animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue," &
                                        " people_Table.lastName, people_Table.firstName, people_Table.phone, people_Table.email, animalMilestones_Table.fee," &
                                        " animalMilestones_Table.amount, animalMilestones_Table.notes as notes, animals_Table.dateOfBirth" &
                                        " FROM animals_Table" &
                                        " INNER JOIN" &
                                        " (people_Table INNER JOIN animalMilestones_Table" &
                                        " ON people_Table.ID = animalMilestones_Table.personID)" &
                                        " ON animals_Table.ID = animalMilestones_Table.animalID" &
                                        " WHERE animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr(s_milestone) &
                                        " AND animalMilestones_Table.milestoneDate >= " & CommonHelper.sqlStr(beginDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.milestoneDate <= " & CommonHelper.sqlStr(endDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.rescueID = " & g_rescueID &
                                        " ORDER BY animalMilestones_Table.milestoneDate, lower(animals_Table.animalName);"
                        Case Else
                            ' Any value other than All, including an empty string, becomes an
                            ' exact-match filter on animals_Table.animal. A species with no
                            ' animals therefore gives an empty result, not every row.
                            s_sql = "SELECT animalMilestones_Table.ID As ID, animals_Table.ID As animalID, animalMilestones_Table.personID," &
                                        " animalMilestones_Table.milestoneDate, animals_Table.animalName, animals_Table.animal, animalMilestones_Table.milestoneType," &
                                        " animalMilestones_Table.howAcquired, animalMilestones_Table.otherRescue," &
                                        " people_Table.lastName, people_Table.firstName, people_Table.phone, people_Table.email, animalMilestones_Table.fee," &
                                        " animalMilestones_Table.amount, animalMilestones_Table.notes as notes, animals_Table.dateOfBirth" &
                                        " FROM animals_Table" &
                                        " INNER JOIN" &
                                        " (people_Table INNER JOIN animalMilestones_Table" &
                                        " ON people_Table.ID = animalMilestones_Table.personID)" &
                                        " ON animals_Table.ID = animalMilestones_Table.animalID" &
                                        " WHERE animalMilestones_Table.milestoneType = " & CommonHelper.sqlStr(s_milestone) &
                                        " AND animals_Table.animal =  " & CommonHelper.sqlStr(animalSingular) &
                                        " AND animalMilestones_Table.milestoneDate >= " & CommonHelper.sqlStr(beginDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.milestoneDate <= " & CommonHelper.sqlStr(endDate.ToString("yyyy-MM-dd")) &
                                        " AND animalMilestones_Table.rescueID = " & g_rescueID &
                                        " ORDER BY animalMilestones_Table.milestoneDate, lower(animals_Table.animalName);"
                    End Select
            End Select

            ds_milestoneRecs = DataAccess.ExecuteDataSet(s_sql, dtMilestoneQueryRecs, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetRecordsToFulfillQuery: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestoneRecs

    End Function


    ''' <summary>
    ''' Returns only ID and date for every type, Notes included, in sequence order. There is no
    ''' rescue filter.
    ''' </summary>
    Public Function GetMilestoneRecsForAnAnimal(dtMilestoneRecsForAnAnimal As String, s_animalId As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT animalMilestones_Table.ID, animalMilestones_Table.milestoneDate" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & s_animalId &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtMilestoneRecsForAnAnimal, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetMilestoneRecsForAnAnimal: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Uses the same row set and order as the query in CanDeleteMilestone, but for g_animalIDs(0),
    ''' and returns the rows instead of testing them. The last row is therefore the only non-Note
    ''' milestone CanDeleteMilestone would allow to be deleted.
    ''' </summary>
    Public Function getRecsToDetermineDeletion(dtAnimalMilestones As String) As DataSet

        Dim ds_animalMilestones As DataSet = Nothing
        Dim s_sql As String = String.Empty

        Try
            ' The animal comes from g_animalIDs(0), which must hold at least one ID. Notes are
            ' left out.
            s_sql = "SELECT ID, milestoneType, milestoneDate" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & g_animalIDs(0) &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Note") &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.getRecsToDetermineDeletion: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function


    ''' <summary>
    ''' Checks a new or edited milestone date against the animal's other milestones so the history
    ''' stays in date order. Returns False with g_message set when a non-Note date breaks the order,
    ''' and False on any exception. g_animalID and g_recordID must already point at the animal and
    ''' at the record being edited.
    ''' </summary>
    Public Function validateSequencing(s_action As String, s_dateToValidate As Date, s_milestoneType As String) As Boolean

        Dim s_sql As String = String.Empty
        Dim ds_milestones As DataSet = Nothing

        Try
            ' Notes are left out, so a Note's date never limits where a real milestone may fall.
            ' Sorting by date and then ID keeps same-day milestones in the order they were
            ' entered.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & g_animalID &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Note") &
                    " ORDER BY milestoneDate, ID"

            ' The table name is fixed, and every lookup below reads the rows through that same
            ' name.
            ds_milestones = DataAccess.ExecuteDataSet(s_sql, "dtMilestones", "")

            ' With no non-Note milestones, nothing is checked and True is returned, so an animal's
            ' first real milestone is always accepted, whatever its date.
            If ds_milestones IsNot Nothing Then
                If ds_milestones.Tables("dtMilestones").Rows.Count > 0 Then
                    Dim i_rowCount As Integer = ds_milestones.Tables("dtMilestones").Rows.Count
                    Dim i_currentRowIndex As Integer = 0
                    ' Finds where the record being edited sits in the sorted list. If g_recordID
                    ' is not among the rows, the loop runs to the end and the index finishes at
                    ' i_rowCount.
                    For i_currentRowIndex = 0 To i_rowCount - 1
                        ' ID cells come back as Object, so this comparison with g_recordID is
                        ' late-bound.
                        If g_recordID = ds_milestones.Tables("dtMilestones").Rows(i_currentRowIndex)("ID") Then
                            Exit For
                        End If
                    Next

                    ' Only C and U are checked. Any other action string skips both cases and
                    ' returns True. For C, the position found above is not used.
                    Select Case s_action

                        Case "C"
                            ' A Note only has to fall between the first milestone and today.
                            ' Reaching the range check does not make this return False.
                            If s_milestoneType = "Note" Then
                                If s_dateToValidate < ds_milestones.Tables("dtMilestones").Rows.Item(0).Item("milestoneDate") Or
                                    s_dateToValidate > Today Then
                                    g_message = "Error - Date is outside of acceptable range"
                                End If
                            Else
                                ' A new milestone may share the date of the current last milestone
                                ' but not come before it. With a last date of 2023-05-10,
                                ' 2023-05-10 passes and 2023-05-09 fails.
                                If s_dateToValidate < ds_milestones.Tables("dtMilestones").Rows.Item(i_rowCount - 1).Item("milestoneDate") Then
                                    g_message = "Date must be greater than the previous last milestone date"
                                    Return False
                                End If
                            End If

                        Case "U"
                            ' Uses the same Note range as the create case. Here too, g_message is
                            ' set but False is not returned.
                            If s_milestoneType = "Note" Then
                                If s_dateToValidate < ds_milestones.Tables("dtMilestones").Rows.Item(0).Item("milestoneDate") Or
                                    s_dateToValidate > Today Then
                                    g_message = "Error - Date is outside of acceptable range"
                                End If
                            Else
                                ' An edited date must stay between its neighbours, and a date
                                ' equal to a neighbour is allowed. The first milestone has
                                ' 1940-01-01 as its lower bound, and the last one has today as its
                                ' upper bound.
                                Select Case i_currentRowIndex
                                    Case 0
                                        If s_dateToValidate < #01/01/1940# Or s_dateToValidate > ds_milestones.Tables("dtMilestones").Rows.Item(i_currentRowIndex + 1).Item("milestoneDate") Then
                                            g_message = "Error - Date is outside of acceptable range"
                                            Return False
                                        End If
                                    Case i_rowCount - 1
                                        If s_dateToValidate < ds_milestones.Tables("dtMilestones").Rows.Item(i_currentRowIndex - 1).Item("milestoneDate") Or s_dateToValidate > Today Then
                                            g_message = "Error - Date is outside of acceptable range"
                                            Return False
                                        End If
                                    Case Else
                                        ' Middle case, worked: with neighbours on 2023-03-01 and
                                        ' 2023-04-01, any date from 2023-03-01 through 2023-04-01
                                        ' passes.
                                        If s_dateToValidate < ds_milestones.Tables("dtMilestones").Rows.Item(i_currentRowIndex - 1).Item("milestoneDate") Or
                                                            s_dateToValidate > ds_milestones.Tables("dtMilestones").Rows.Item(i_currentRowIndex + 1).Item("milestoneDate") Then
                                            g_message = "Error - Date is outside of acceptable range"
                                            Return False
                                        End If
                                End Select
                            End If

                    End Select
                End If
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.validateSequencing: " & ex.Message _
                                           & " : " & ex.StackTrace)
            ' Any exception, such as reading past the last row, ends in False. Unlike the other
            ' methods, the SQL is not appended to this log entry.
            Return False
        End Try

        ' An out-of-range Note also reaches this line, so callers must check g_message as well as
        ' the result to catch that case.
        Return True

    End Function

    ''' <summary>
    ''' Worked: an animal fostered by person 3 and later adopted by person 8 gives the Foster row
    ''' first and the Adoption row second. The last row holds the more recent of the two.
    ''' </summary>
    Public Function GetPersonMilestoneRecsForAnAnimal(dtPerson As String, s_animalId As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            ' Only Adoption and Foster milestones, oldest first.
            s_sql = "SELECT ID, personID" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & s_animalId &
                    " AND (milestoneType = " & CommonHelper.sqlStr("Adoption") &
                    " OR milestoneType = " & CommonHelper.sqlStr("Foster") & ")" &
                    " ORDER BY milestoneDate, ID"

            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtPerson, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetPersonMilestoneRecsForAnAnimal: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

    ''' <summary>
    ''' Returns all columns of every milestone tied to this person, from every rescue, with Notes
    ''' included and no ordering. There is no join, so rows stay even when their animal row is
    ''' missing.
    ''' </summary>
    Public Function GetAnimalMilestoneRecords(dtAnimalMilestones As String, s_peopleId As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestones As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE personID = " & s_peopleId

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalMilestoneRecords: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestones

    End Function

    ''' <summary>
    ''' Worked: rows with IDs 12 (Foster), 15 (Note) and 18 (Adoption) come back as 18 and then 12.
    ''' The first parameter only names the result table.
    ''' </summary>
    Public Function GetRecs(dtRecs As String, s_animalID As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestones As System.Data.DataSet = Nothing

        Try
            ' Leaves out Note, Birth and Intake. Highest ID first, so the most recently entered
            ' row leads whatever its date.
            s_sql = "SELECT *" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & s_animalID &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Note") &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Birth") &
                    " AND milestoneType <> " & CommonHelper.sqlStr("Intake") &
                    " ORDER BY ID DESC"

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, dtRecs, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetRecs: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestones

    End Function

    ''' <summary>
    ''' A row comes back only when this ID belongs to an Intake. An ID of another type, or one that
    ''' does not exist, gives no rows.
    ''' </summary>
    Public Function GetIntakeRecord(dtMilestones As String, s_recorId As Long) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestone As System.Data.DataSet = Nothing

        Try
            s_sql = "SELECT * FROM animalMilestones_Table WHERE milestoneType = " _
                    & CommonHelper.sqlStr("Intake") _
                    & " And ID = " & s_recorId & ""

            ds_milestone = DataAccess.ExecuteDataSet(s_sql, dtMilestones, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetIntakeRecord: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestone

    End Function

    ''' <summary>
    ''' No order is given, so a caller reading row 0 gets whichever Intake the database returns
    ''' first.
    ''' </summary>
    Public Function GetAnimalIntakeRecord(dtAnimalIntakeRecord As String, s_animalID As Integer) As System.Data.DataSet

        Dim s_sql As String = String.Empty
        Dim ds_milestones As System.Data.DataSet = Nothing

        Try
            ' Returns one row per Intake milestone of the animal, which is more than one row if
            ' the animal has several Intakes.
            s_sql = "SELECT notes, howAcquired" &
                    " FROM animalMilestones_Table " &
                    " WHERE animalID = " & s_animalID &
                    " AND milestoneType = " & CommonHelper.sqlStr("Intake")

            ds_milestones = DataAccess.ExecuteDataSet(s_sql, dtAnimalIntakeRecord, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalIntakeRecord: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_milestones

    End Function

    ''' <summary>
    ''' A Note can always be deleted. Any other milestone can be deleted only when it is the last
    ''' non-Note milestone by date and then ID, so deleting it cannot leave a gap in the sequence.
    ''' </summary>
    Public Function CanDeleteMilestone(s_animalID As Integer, s_milestoneType As String, s_recordID As Integer) As Boolean

        ' Worked: if the non-Note rows sort as ID 4 Intake, ID 9 Foster, then ID 7 Adoption
        ' because its date is the latest, only record 7 may be deleted. A record ID that belongs
        ' to another animal never matches and gives False.
        Dim s_sql As String = String.Empty

        ' Notes sit outside the sequence, so removing one cannot break date order.
        If s_milestoneType = "Note" Then
            Return True
        Else
            Try
                s_sql = "SELECT ID, milestoneType, milestoneDate" &
                " FROM animalMilestones_Table" &
                " WHERE animalID = " & s_animalID &
                " AND milestoneType <> " & CommonHelper.sqlStr("Note") &
                " ORDER BY milestoneDate, ID"

                ' Same filter and order as in validateSequencing, so the last row here is the
                ' newest real milestone that new dates are checked against.
                Dim ds_milestones = DataAccess.ExecuteDataSet(s_sql, "dtAnimalMilestones", "")

                ' With no non-Note rows, row index -1 raises. The exception is logged and the
                ' function ends without a Return, so it yields the Boolean default, False.
                Dim i_rowCount As Integer = ds_milestones.Tables("dtAnimalMilestones").Rows.Count
                ' The ID cell is an Object, so the comparison with the Integer argument is
                ' late-bound.
                If s_recordID = ds_milestones.Tables("dtAnimalMilestones").Rows.Item(i_rowCount - 1).Item("ID") Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.CanDeleteMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Recomputes the animal's status, last milestone and location from its whole milestone history
    ''' after a create, update or delete. Always returns True. Failures are only written to the
    ''' error log.
    ''' </summary>
    Public Function updateAnimalRecordAfterCUDMilestone() As Boolean

        Dim d_date As Date = "1900-01-01"
        Dim s_milestoneType As String = String.Empty
        Dim blnInSanctuary As Boolean = False
        Dim s_lastActualMilestone As String = String.Empty
        Dim s_currentLocation As String = String.Empty
        Dim s_sql As String = String.Empty

        Try
            ' Newest first, so row 0 is the latest entry by date, and the higher ID wins on a tie.
            s_sql = "SELECT ID, milestoneType, milestoneDate, personID" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & g_animalID &
                    " ORDER BY milestoneDate DESC, ID DESC"

            ' The animal comes from g_animalID, so it must point at the animal whose milestone
            ' just changed. Notes are included here, unlike in the sequencing queries.
            Dim ds_milestones = DataAccess.ExecuteDataSet(s_sql, "dtAnimalMilestones", "")

            ' The date and type sent to the animals table come from the latest row even when that
            ' row is a Note. In-sanctuary status and location come from the latest non-Note row
            ' found below.
            d_date = ds_milestones.Tables("dtAnimalMilestones").Rows(0).Item("milestoneDate")
            s_milestoneType = ds_milestones.Tables("dtAnimalMilestones").Rows(0).Item("milestoneType")

            ' i stays at the row the loop stops on, and the person lookup further down reads that
            ' same row.
            Dim i As Integer = 0
            ' Walks down from the newest row to the first milestone that is not a Note. If there
            ' are no rows, or every row is a Note, indexing past the end raises, the exception is
            ' logged and the animals table is not updated.
            Do
                If ds_milestones.Tables("dtAnimalMilestones").Rows(i).Item("milestoneType") <> "Note" Then
                    s_lastActualMilestone = ds_milestones.Tables("dtAnimalMilestones").Rows(i).Item("milestoneType")
                    Exit Do
                End If
                i += 1
            Loop

            ' Types not listed here, such as Birth, leave blnInSanctuary False.
            Select Case s_lastActualMilestone
                ' Worked: a history ending Intake, Foster, Note gives Foster here, so the animal
                ' is marked in the sanctuary, while the type passed on to animalsDB is Note.
                Case "Adoption", "Death", "Lost",
                     "Released", "Returned to Owner", "Transfer"
                    blnInSanctuary = False
                Case "Adoption Return", "Intake",
                     "Foster", "Foster Return",
                     "ReIntake", "Found"
                    blnInSanctuary = True
            End Select

            ' A second switch on the same type fills the location and the shared g_personID.
            ' g_personID keeps that value after this function returns.
            Select Case s_lastActualMilestone
                Case "Adoption", "Foster", "Returned to Owner",
                     "Transfer"
                    If g_personID = 0 Then
                        g_personID = g_IDofSystemRecord
                    End If
                    ' The person is read from row i, the newest non-Note row, and is assigned
                    ' before GetPersonName is called.
                    g_personID = ds_milestones.Tables("dtAnimalMilestones").Rows(i).Item("personID")
                    ' For these types, the location text is the person's name as returned by
                    ' GetPersonName.
                    s_currentLocation = peopleDB.GetPersonName()
                Case "Intake"
                    ' A location set by the caller is used for this one Intake only. It is then
                    ' cleared so it cannot carry over to a later call.
                    If g_location = String.Empty Then
                        s_currentLocation = "At Rescue"
                    Else
                        s_currentLocation = g_location
                    End If
                    g_location = String.Empty
                Case "Adoption Return", "Foster Return",
                     "ReIntake", "Found"
                    s_currentLocation = "At Rescue"
                    ' Return-type milestones point the shared person back at g_IDofSystemRecord.
                    g_personID = g_IDofSystemRecord
                Case "Lost"
                    s_currentLocation = "Unknown"
                    g_personID = g_IDofSystemRecord
                Case "Death"
                    s_currentLocation = "Heaven"
                    g_personID = g_IDofSystemRecord
                ' Released sets no location, so an empty location is passed on.
                Case "Released"
            End Select

            ' Other types, such as Birth, also reach this call with an empty location.
            animalsDB.UpdateAnimalsTableAfterMilestoneDeleteOrModify(blnInSanctuary, s_milestoneType, d_date, s_currentLocation)

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.updateAnimalRecordAfterCUDMilestone: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return True

    End Function

    Public Function GetCurrentFosters(dtCurrentFosters As String) As System.Data.DataSet

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim s_sql As String = String.Empty
        Dim ds_currentFosters As System.Data.DataSet = Nothing

        Try
            ' Requires both a Foster milestone and Foster as the animal's last milestone. Each
            ' Foster milestone of such an animal gives its own row.
            s_sql = "Select animals_Table.ID as animalID, people_Table.ID as personID, animalMilestones_Table.ID as milestoneID," &
            " animals_Table.animalName, people_Table.lastName," &
            " people_Table.firstName, people_Table.street, people_Table.city, people_Table.state, people_Table.zip," &
            " people_Table.phone, people_Table.email, people_Table.notes" &
                " FROM animals_Table" &
                " INNER Join (people_Table" &
                    " INNER Join animalMilestones_Table On people_Table.ID = animalMilestones_Table.personID)" &
                " ON animals_Table.ID = animalMilestones_Table.animalID" &
                " WHERE animalMilestones_Table.milestoneType =" & CommonHelper.sqlStr("Foster") &
                " AND animals_Table.lastMilestone = " & CommonHelper.sqlStr("Foster") &
                " ORDER BY lower(people_Table.city), lower(people_Table.lastName)"

            ds_currentFosters = DataAccess.ExecuteDataSet(s_sql, dtCurrentFosters, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetCurrentFosters: " & ex.Message _
                                           & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_currentFosters

    End Function

    ''' <summary>
    ''' Uses g_animalID, includes every type including Notes, and returns only IDs. Row 0 is the
    ''' last row entered for the animal. That row can differ from the one
    ''' updateAnimalRecordAfterCUDMilestone treats as the latest when dates were entered out of
    ''' order.
    ''' </summary>
    Public Function GetMostRecentMilestone(dtMilestoneRecsForAnAnimal As String) As System.Data.DataSet

        Dim s_sql As String = ""
        Dim ds_animalMilestones As System.Data.DataSet = Nothing

        Try
            ' "Most recent" here means highest ID, i.e. last entered, not latest milestone date.
            s_sql = "SELECT animalMilestones_Table.ID" &
                    " FROM animalMilestones_Table" &
                    " WHERE animalID = " & g_animalID &
                    " ORDER BY ID desc"


            ds_animalMilestones = DataAccess.ExecuteDataSet(s_sql, dtMilestoneRecsForAnAnimal, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: animalMilestoneDB.GetMostRecentMilestone: " & ex.Message _
                                       & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try

        Return ds_animalMilestones

    End Function

End Module
