''' <summary>
''' Reads and writes volunteer data: the rescue's list of possible interests, volunteer records, and
''' the interests each person has chosen. Every function builds one SQL string and runs it through
''' ExecuteDataSet or ExecuteNonQuery. Any exception is caught and logged with its message, stack
''' trace, SQL text and connection string, and the function then returns Nothing or False instead of
''' throwing. Some statements filter by g_rescueID and others only by person ID. The update and
''' delete of interest possibilities take their target row from the global g_recordID, which must be
''' set before the call.
''' </summary>
Module volunteerDB
    ''' <summary>
    ''' Lists the current rescue's interest possibilities, sorted by interest. The table argument is
    ''' typed Object here, while the other readers take a String. Its log entries are labeled
    ''' GetVolunteerInterestPossibilities.
    ''' </summary>
    Public Function GetVolunteerActivities(ByVal dtVolunteerActivities As Object) As DataSet
        Dim tmpSQL As String = String.Empty
        ' ds stays Nothing if the query throws, as in every reader here, so callers must check for
        ' Nothing before reading tables.
        Dim ds As DataSet = Nothing

        Try
            tmpSQL = "SELECT ID, interest FROM volunteerInterestPossibility_Table " &
                "WHERE rescueID = " & g_rescueID & " ORDER BY interest"
            ds = ExecuteDataSet(tmpSQL, dtVolunteerActivities, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteerInterestPossibilities: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Also filters by g_rescueID, so an ID that belongs to another rescue matches no row.
    ''' </summary>
    Public Function GetVolunteerInterestPossibilityByID(ByVal dtVolunteerInterestPossibilities As String, ByVal s_recordId As Integer) As DataSet
        Dim tmpSQL As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            tmpSQL = "SELECT ID, interest FROM volunteerInterestPossibility_Table " &
                "WHERE rescueID = " & g_rescueID & " AND ID = " & s_recordId
            ds = ExecuteDataSet(tmpSQL, dtVolunteerInterestPossibilities, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteerInterestPossibilityByID: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function AddNewVolunteerInterestPossibility(ByVal volunteerInterestPossibility As cVolunteerInterestPossibility) As Boolean
        ' The culture call comes before any date is formatted. In .NET custom formats, ':' is
        ' replaced by the current culture's time separator, so the culture in force when ToString
        ' runs shapes the time part of dateEntered.
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            ' Insert new record
            tmpSQL = "INSERT into volunteerInterestPossibility_Table(rescueID, rescueAcronym, dateEntered, enteredBy, interest) " &
                "VALUES (" & g_rescueID & " , " &
                sqlStr(volunteerInterestPossibility.rescueAcronym) & " , " &
                sqlStr(volunteerInterestPossibility.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                sqlStr(volunteerInterestPossibility.enteredBy) & " , " &
                sqlStr(volunteerInterestPossibility.interest) & ")"
            ' If ExecuteNonQuery throws, retVal keeps its initial False.
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.AddNewVolunteerInterestPossibility: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Deletes the row whose ID is in g_recordID, but only within the current rescue. Its log label
    ''' reads deleteVolunteerActivityRecord.
    ''' </summary>
    Public Function deleteVolunteerActivity() As Boolean

        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            tmpSQL = "DELETE from volunteerInterestPossibility_Table WHERE volunteerInterestPossibility_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.deleteVolunteerActivityRecord: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        ' The box appears for both exceptions and a False result from ExecuteNonQuery.
        If Not retVal Then
            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
        End If
        Return retVal

    End Function

    ''' <summary>
    ''' Changes only the interest text of the row in g_recordID. The row is matched by ID alone,
    ''' with no rescue condition.
    ''' </summary>
    Public Function UpdateVolunteerActivities(ByVal volunteerInterestPossibility As cVolunteerInterestPossibility) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            tmpSQL = "UPDATE volunteerInterestPossibility_Table SET interest = " &
                sqlStr(volunteerInterestPossibility.interest) &
                " WHERE ID = " & g_recordID
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.UpdateVolunteerActivities: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        If Not retVal Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
        End If
        Return retVal

    End Function

    Public Function GetVolunteer(ByVal dtVolunteer As String, ByVal s_peopleID As Integer) As DataSet
        Dim tmpSQL As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Matches only on personID, so volunteer rows for that person from any rescue come
            ' back.
            tmpSQL = "SELECT volunteers_Table.* FROM volunteers_Table WHERE personID = " & s_peopleID
            ds = ExecuteDataSet(tmpSQL, dtVolunteer, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteer: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function GetVolunteerInterests(ByVal dtVolunteerInterests As String, ByVal s_peopleID As Integer) As DataSet
        Dim tmpSQL As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Returns all of the person's interest rows, across every rescue.
            tmpSQL = "SELECT * FROM volunteerInterests_Table WHERE personID = " & s_peopleID
            ds = ExecuteDataSet(tmpSQL, dtVolunteerInterests, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteerInterests: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function GetVolunteers(ByVal dtVolunteer As String, ByVal m_active As Boolean) As DataSet
        ' IIf evaluates both branches and returns Object, which is converted here to 1 or 0.
        Dim tmpActive As Integer = IIf(m_active, 1, 0)
        Dim tmpSQL As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Joins people to their volunteer rows for this rescue, keeping those whose active
            ' state matches. The 1 or 0 is embedded in quotes, giving active = '1' or '0'. A
            ' person appears once for each matching volunteer row.
            tmpSQL = "SELECT people_Table.ID, people_Table.lastName, people_Table.firstName, people_Table.phone, people_Table.otherPhone, people_Table.email, people_Table.maillist, volunteers_Table.notes " &
                 " FROM people_Table INNER JOIN volunteers_Table ON volunteers_Table.personID = people_Table.ID" &
                 " WHERE volunteers_Table.active = '" & tmpActive & "' AND volunteers_Table.rescueID = " & g_rescueID &
                 " ORDER by people_Table.lastName"
            ds = ExecuteDataSet(tmpSQL, dtVolunteer, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteers: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function InsertVolunteer(ByVal volunteer As cVolunteer) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim tmpActive As Integer = IIf(volunteer.active, 1, 0)
        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            ' Active True is stored as 1 and False as 0. dateActive and dateInactive are written
            ' as dates only, while dateEntered includes the time.
            tmpSQL = "INSERT INTO volunteers_Table(rescueID, rescueAcronym, dateEntered, enteredBy, personID, active, dateActive, dateInactive, notes) " &
                "VALUES (" & g_rescueID & " , " &
                sqlStr(volunteer.rescueAcronym) & " , " &
                sqlStr(volunteer.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                sqlStr(volunteer.enteredBy) & " , " &
                volunteer.personID & " , " &
                tmpActive & " , " &
                sqlStr(volunteer.dateActive.ToString("yyyy-MM-dd")) & " , " &
                sqlStr(volunteer.dateInactive.ToString("yyyy-MM-dd")) & " , " &
                sqlStr(volunteer.notes) & ")"
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.InsertVolunteer: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' When the volunteer is active, the update rewrites dateActive, dateInactive and notes. When
    ''' inactive, it leaves dateActive as stored, so deactivating a volunteer keeps the original
    ''' start date. Rows are matched by personID alone.
    ''' </summary>
    Public Function UpdateVolunteer(ByVal volunteer As cVolunteer) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim tmpActive As Integer = IIf(volunteer.active, 1, 0)
        Dim retVal As Boolean = True
        Dim tmpSQL As String = String.Empty

        Try
            ' The Integer converts to Boolean here: 1 takes the first branch and 0 the second.
            If tmpActive Then
                tmpSQL = "UPDATE volunteers_Table SET active = " & tmpActive & " , " &
                    " dateActive = " & sqlStr(volunteer.dateActive.ToString("yyyy-MM-dd")) & " , " &
                    " dateInactive = " & sqlStr(volunteer.dateInactive.ToString("yyyy-MM-dd")) & " , " &
                    " notes = " & sqlStr(volunteer.notes) &
                    " WHERE personID = " & volunteer.personID
                retVal = ExecuteNonQuery(tmpSQL, "")
            Else
                tmpSQL = "UPDATE volunteers_Table SET active = " & tmpActive & " , " &
                    " dateInactive = " & sqlStr(volunteer.dateInactive.ToString("yyyy-MM-dd")) & " , " &
                    " notes = " & sqlStr(volunteer.notes) &
                    " WHERE personID = " & volunteer.personID
                retVal = ExecuteNonQuery(tmpSQL, "")
            End If
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.UpdateVolunteer: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    Public Function TransferVolunteerRecords(ByVal person As cPeople, ByVal s_peopleID As Integer) As Boolean

        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            ' Moves every volunteer row from s_peopleID to person.ID, so if person.ID is 40 and
            ' s_peopleID is 12, the rows under 12 end up under 40. This is a separate statement
            ' from the interest transfer, and each returns its own result.
            tmpSQL = "UPDATE volunteers_Table SET personID = " & person.ID & " WHERE personID = " & s_peopleID
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.TransferVolunteerRecords: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    Public Function TransferVolunteerInterestRecords(ByVal person As cPeople, ByVal s_peopleID As Integer) As Boolean

        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            ' Re-points interest rows the same way, with no rescue filter.
            tmpSQL = "UPDATE volunteerInterests_Table SET personID = " & person.ID & " WHERE personID = " & s_peopleID
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.TransferVolunteerInterestRecords: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    Public Function DeleteVolunteerInterestRecords(ByVal s_peopleID As Integer) As Boolean

        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            ' Removes the person's interest rows for every rescue. Unlike deleteVolunteerActivity,
            ' it shows no message box on failure.
            tmpSQL = "DELETE from volunteerInterests_Table WHERE personID = " & s_peopleID
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.DeleteVolunteerInterestRecords: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    Public Function AddNewVolunteerInterest(ByVal volunteerInterest As cVolunteerInterests) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim tmpSQL As String = String.Empty
        Dim retVal As Boolean = False

        Try
            'Insert new record
            tmpSQL = "INSERT into volunteerInterests_Table(rescueID, rescueAcronym, dateEntered, enteredBy, personID, interest) " &
                "VALUES (" & g_rescueID & " , " &
                sqlStr(volunteerInterest.rescueAcronym) & " , " &
                sqlStr(volunteerInterest.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                sqlStr(volunteerInterest.enteredBy) & " , " &
                sqlStr(volunteerInterest.volunteerID) & " , " &
                sqlStr(volunteerInterest.interest) & ")"
            retVal = ExecuteNonQuery(tmpSQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.AddNewVolunteerInterest: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Runs the same personID query as GetVolunteer; the two differ only in their log label.
    ''' </summary>
    Public Function GetVolunteerRecord(ByVal dtVolunteer As String, ByVal s_peopleID As Integer) As DataSet
        Dim tmpSQL As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            tmpSQL = "SELECT * FROM volunteers_Table WHERE personID = " & s_peopleID
            ds = ExecuteDataSet(tmpSQL, dtVolunteer, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: volunteerDB.GetVolunteerRecord: " + ex.Message + " : " + ex.StackTrace + System.Environment.NewLine + tmpSQL & " : " & g_connShelterConnectionString)
        End Try
        Return ds

    End Function
End Module
