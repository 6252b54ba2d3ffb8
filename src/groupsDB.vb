''' <summary>
''' Reads and writes the groups_Table and groupMembers_Table rows for the current rescue. Each
''' method builds its SQL statement as text and hands it to DataAccess.ExecuteNonQuery for writes or
''' to DataAccess.ExecuteDataSet for reads. groupMembers_Table holds two kinds of row, told apart by
''' rectype: "Master" rows, which the member lists read and update, and "Detail" rows, which the
''' history, profile and search queries read. Several methods take their keys from the shared
''' globals g_groupID, g_peopleIDs(0) and g_rescueID instead of from parameters, so callers must set
''' those first; GetIDOfGroupJustAdded also writes g_groupID after AddNewGroup. Every method catches
''' its own exceptions, logs the message, stack trace and SQL text through
''' CommonHelper.WriteErrorLog, and then returns False, Nothing or the current g_groupID, except
''' getLastMasterRecordCreated, whose final row lookup sits outside its Try.
''' </summary>
Module groupsDB
    'June 1 2022
    'NOTES:
    'accessed by frmGroups and all tabs
    'frmGroups 
    'tabGroup    deactivateGroup()
    'tabGroupMembers   InsertDetailRecord()

    Public Function InsertMasterRecord(groupMember As cGroupMember) As Boolean
        ' Called before any date is turned into text below; the dates themselves use explicit
        ' patterns, year-month-day with dashes, plus a 24-hour time for dateEntered.
        CommonHelper.cultureSpecificDateFormat("USA")
        ' Declared outside the Try so the Catch can write the statement into the error log; if the
        ' failure comes before the assignment, the log shows an empty statement.
        Dim s_SQL As String = String.Empty   'SQL statement
        ' Stays False when anything inside the Try throws, so the caller sees False after a logged
        ' error.
        Dim b_flag As Boolean = False  'whether SQL succeeded
        ' rectype is fixed to the literal Master here, unlike InsertDetailRecord, which takes it
        ' from the caller; g_rescueID goes in as raw text, while the other values pass through
        ' sqlStr.
        Try
            ' Setup the query to insert the new record
            s_SQL = "INSERT INTO groupMembers_Table(rescueID, rescueAcronym, dateEntered, enteredBy, groupID, personID, rectype, positionInGroup, active, actionDate, notes) VALUES (" & g_rescueID & " , " &
                    sqlStr(groupMember.rescueAcronym) & " , " &
                     sqlStr(groupMember.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                     sqlStr(groupMember.enteredBy) & " , " &
                     sqlStr(groupMember.groupID) & " , " &
                     sqlStr(groupMember.personID) & " , " &
                     sqlStr("Master") & " , " &
                    sqlStr(groupMember.positionInGroup) & " , " &
            groupMember.active & " , " &
                    sqlStr(groupMember.actionDate.ToString("yyyy-MM-dd")) & " , " &
                    sqlStr(groupMember.notes) & ")"


            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception

            ' The log line carries the exception text, the stack trace, the SQL that was built and
            ' g_connShelterConnectionString; the method then falls through and returns False.
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.InsertMasterRecord: " & ex.Message & " : " & ex.StackTrace &
                 System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try

        Return b_flag
    End Function

    ''' <summary>
    ''' Rewrites the current state of one membership by finding the Master row through personID,
    ''' groupID and the current rescue, then setting position, action date, active flag and notes.
    ''' rescueAcronym, dateEntered and enteredBy keep their inserted values, and if no row matches,
    ''' the statement changes nothing.
    ''' </summary>
    Public Function UpdateMasterRecord(groupMember As cGroupMember) As Boolean
        ' IIf returns Object, so the result is converted to Integer here; True becomes 1 and False
        ' becomes 0, the form the active column is compared against in the SELECTs below.
        Dim active As Integer = IIf(groupMember.active.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try

            'Setup the UPDATE query
            s_SQL = "UPDATE groupMembers_Table SET positionInGroup = " & sqlStr(groupMember.positionInGroup) & " , " &
                           " actionDate = " & sqlStr(groupMember.actionDate.ToString("yyyy-MM-dd")) & " , " &
                           " active = " & active & " , " &
                           " notes = " & sqlStr(groupMember.notes) &
                         " WHERE personID = " & sqlStr(groupMember.personID) &
                         " AND groupID = " & sqlStr(groupMember.groupID) &
                          " AND rescueID = " & g_rescueID &
               " AND rectype = " & sqlStr("Master")

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.UpdateMasterRecord: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Writes one more membership row with whatever rectype the caller set. The history, profile
    ''' and search queries below read only rows whose rectype is Detail, so a row written with any
    ''' other value will not show in them.
    ''' </summary>
    Public Function InsertDetailRecord(groupMember As cGroupMember) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        ' Same 1-or-0 conversion as in UpdateMasterRecord.
        Dim active As Integer = IIf(groupMember.active.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim b_flag As Boolean = False  'whether SQL succeeded
        Try
            ' Setup the query to insert the new record
            s_SQL = "INSERT into groupMembers_Table(rescueID, rescueAcronym, dateEntered, enteredBy, groupID, personID, rectype, positionInGroup, active, actionDate, notes)VALUES(" & g_rescueID & " , " &
                    sqlStr(groupMember.rescueAcronym) & " , " &
                     sqlStr(groupMember.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                     sqlStr(groupMember.enteredBy) & " , " &
                     sqlStr(groupMember.groupID) & " , " &
                     sqlStr(groupMember.personID) & " , " &
                     sqlStr(groupMember.rectype) & " , " &
           sqlStr(groupMember.positionInGroup) & " , " &
            active & " , " &
                     sqlStr(groupMember.actionDate.ToString("yyyy-MM-dd")) & " , " &
                     sqlStr(groupMember.notes) & ")"

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception

            CommonHelper.WriteErrorLog("Error occurred: groupsDB.InsertDetailRecord: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try

        Return b_flag
    End Function
    ''' <summary>
    ''' Inserts a group row for the current rescue. ID is not in the column list and is not
    ''' returned, so a caller that needs the new ID calls GetIDOfGroupJustAdded afterwards.
    ''' </summary>
    Public Function AddNewGroup(group As cGroups) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        ' The caller's group.active decides whether the new group appears when GetGroups is called
        ' with True or with False.
        Dim active As Integer = IIf(group.active.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim b_flag As Boolean = False  'whether SQL succeeded
        ' dateActive and dateInactive are both written on every insert, so a new group carries a
        ' dateInactive even when active is 1.
        Try
            ' Setup the query to insert the new record
            ''******************ID	rescueID	rescueAcronym	dateEntered	enteredBy	dateActive	dateInactive	groupName	active	notes 
            s_SQL = "INSERT into groups_Table(rescueID, rescueAcronym, dateEntered, enteredBy, dateActive, dateInactive, groupName, active, notes)VALUES(" & g_rescueID & " , " &
                    sqlStr(group.rescueAcronym) & " , " &
                     sqlStr(group.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                     sqlStr(group.enteredBy) & " , " &
                     sqlStr(group.dateActive.ToString("yyyy-MM-dd")) & " , " &
                     sqlStr(group.dateInactive.ToString("yyyy-MM-dd")) & " , " &
                     sqlStr(group.groupName) & " , " &
           active & " , " &
                    sqlStr(group.notes) & ")"

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception

            CommonHelper.WriteErrorLog("Error occurred: groupsDB.AddNewGroup: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try

        Return b_flag
    End Function

    ''' <summary>
    ''' Lists groups by their active flag, sorted by name: s_groupStatusControl True gives rows with
    ''' active = 1 and False gives rows with active = 0. dtGroups names the DataTable inside the
    ''' returned DataSet, and the result is Nothing if the query throws.
    ''' </summary>
    Public Function GetGroups(dtGroups As String, s_groupStatusControl As Boolean) As DataSet
        Dim active As Integer = IIf(s_groupStatusControl.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroups As DataSet = Nothing

        Try

            'SQL setup
            s_SQL = "SELECT ID, rescueID, rescueAcronym,  groupName, dateActive, dateInactive, notes FROM groups_Table WHERE active = " & active & " ORDER by groupName"

            dsGroups = DataAccess.ExecuteDataSet(s_SQL, dtGroups, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroups: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroups
    End Function

    ''' <summary>
    ''' Treats the highest ID in groups_Table, across all rescues and active states, as the group
    ''' just added, so it must run right after AddNewGroup. It stores that ID in g_groupID as well
    ''' as returning it.
    ''' </summary>
    Public Function GetIDOfGroupJustAdded() As Integer
        Dim s_SQL As String = String.Empty   'SQL statement
        Try
            'SQL setup. Use all records instead of just current records to get last record
            s_SQL = "SELECT ID FROM groups_Table ORDER by ID Desc"

            ' Rows come back highest ID first, so row 0 holds the maximum; for IDs 3, 7 and 9,
            ' g_groupID becomes 9.
            Dim dsGroupID As DataSet = DataAccess.ExecuteDataSet(s_SQL, "dtGroups", "")

            ' On an empty table Rows(0) throws; the error is logged and the method returns
            ' whatever g_groupID held before.
            g_groupID = dsGroupID.Tables("dtGroups").Rows(0)("ID")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetIDOfGroupJustAdded: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********
        End Try

        Return g_groupID
    End Function

    ''' <summary>
    ''' Returns only the two date columns of one group, or Nothing if the query throws.
    ''' </summary>
    Public Function GetGroupDates(dtGroup As String, s_groupID As Integer) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupDate As DataSet = Nothing
        Try
            'SQL setup
            s_SQL = "SELECT dateActive, dateInactive FROM groups_Table WHERE ID = " & s_groupID

            dsGroupDate = DataAccess.ExecuteDataSet(s_SQL, dtGroup, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupDates: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********
        End Try

        Return dsGroupDate
    End Function

    ''' <summary>
    ''' Unlike GetGroupDates, this method passes the integer ID through sqlStr before placing it in
    ''' the WHERE clause, and its result also carries the active column.
    ''' </summary>
    Public Function GetGroupById(dtGroups As String, s_groupID As Integer) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroup As DataSet = Nothing
        Try
            'SQL setup
            s_SQL = "SELECT ID, rescueID, rescueAcronym, groupName, dateActive, dateInactive, active, notes FROM groups_Table WHERE ID = " & sqlStr(s_groupID)

            dsGroup = DataAccess.ExecuteDataSet(s_SQL, dtGroups, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupById: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroup
    End Function

    ''' <summary>
    ''' Changes the name, dates and notes of the group chosen by s_groupID and leaves the active
    ''' flag alone; DeactivateGroup sets that flag instead.
    ''' </summary>
    Public Function UpdateGroup(group As cGroups, s_groupID As Integer) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try
            'Setup the UPDATE query
            s_SQL = "UPDATE groups_Table SET groupName = " & sqlStr(group.groupName) & " , " &
                           " dateActive = " & sqlStr(group.dateActive.ToString("yyyy-MM-dd")) & " , " &
                           " dateInactive = " & sqlStr(group.dateInactive.ToString("yyyy-MM-dd")) & " , " &
                           " notes = " & sqlStr(group.notes) &
                         " WHERE ID = " & s_groupID

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.UpdateGroup: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Writes group.active as 1 or 0 together with dateInactive, so the same call marks the group
    ''' active again when active is True; the other columns keep their values.
    ''' </summary>
    Public Function DeactivateGroup(group As cGroups, s_groupID As Integer) As Boolean
        Dim active As Integer = IIf(group.active.Equals(True), 1, 0)
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try
            'Setup the UPDATE query
            s_SQL = "UPDATE groups_Table SET active = " & active & " , " &
                           " dateInactive = " & sqlStr(group.dateInactive.ToString("yyyy-MM-dd")) &
                         " WHERE ID = " & s_groupID

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.DeactivateGroup: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Deletes the groups_Table row whose ID is the global g_groupID, which the caller must set
    ''' first; rows in groupMembers_Table that point to that group are not touched by this
    ''' statement.
    ''' </summary>
    Public Function deleteGroup() As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try
            'Setup the DELETE query
            s_SQL = "DELETE FROM groups_Table WHERE ID = " & g_groupID

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.deleteGroup: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Removes every groupMembers_Table row, Master and Detail alike, for the person in
    ''' g_peopleIDs(0) and the group in g_groupID, with no rescue filter. If g_peopleIDs has no
    ''' first element, the indexing throws inside the Try and the method returns False.
    ''' </summary>
    Public Function deleteMember() As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try
            'Setup the DELETE query
            s_SQL = "DELETE FROM groupMembers_Table WHERE groupID = " & g_groupID & " AND personID = " & g_peopleIDs(0)

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.deleteMember: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Lists one group's members from their Master rows, joined to people_Table for names and
    ''' contact details and sorted by last name. s_groupStatusControl True selects active = 1 rows
    ''' and False the inactive ones; a member whose personID has no people_Table row drops out of
    ''' the inner join.
    ''' </summary>
    Public Function GetGroupMembers(dtGroupMembers As String, s_groupID As Integer, s_groupStatusControl As Boolean) As DataSet
        Dim active As Integer = IIf(s_groupStatusControl.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMembers As DataSet = Nothing

        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.ID, groupMembers_Table.personID, people_Table.lastName, people_Table.firstName, groupMembers_Table.positionInGroup, people_Table.phone, people_Table.email, people_Table.mailList, groupMembers_Table.notes " &
                    "FROM groupMembers_Table INNER JOIN people_Table ON groupMembers_Table.personID = people_Table.ID " &
                    "WHERE groupID = " & s_groupID & " AND rectype = " & sqlStr("Master") & " AND active = " & active & " ORDER by lastName"

            dsGroupMembers = DataAccess.ExecuteDataSet(s_SQL, dtGroupMembers, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMembers: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMembers
    End Function
    ''' <summary>
    ''' Reads the Master rows of the group in g_groupID with no active filter and no ordering. The
    ''' DataTable is always named dtGroupMembers, whatever the parameter holds, so callers must look
    ''' it up by that literal name.
    ''' </summary>
    Public Function GetGroupMembersForSingleGroup(dtGroupMembers As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMembers As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.ID, groupMembers_Table.personID, people_Table.lastName, people_Table.firstName, groupMembers_Table.positionInGroup, people_Table.phone, people_Table.email, people_Table.mailList, groupMembers_Table.notes " &
                    "FROM groupMembers_Table INNER JOIN people_Table ON groupMembers_Table.personID = people_Table.ID " &
                    "WHERE groupID = " & g_groupID & " AND rectype = " & sqlStr("Master")

            dsGroupMembers = DataAccess.ExecuteDataSet(s_SQL, "dtGroupMembers", "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMembersForSingleGroup: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMembers
    End Function
    ''' <summary>
    ''' Returns only the actionDate column of every row in the group, Master and Detail together and
    ''' across all members, newest first, so row 0 holds the latest action date in the group.
    ''' </summary>
    Public Function GetGroupMemberDetailRecord(dtGroupMembers As String, s_groupID As Long) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMemberDetailRecord As DataSet = Nothing

        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.actionDate FROM groupMembers_Table WHERE groupID = " & s_groupID & " ORDER by actionDate DESC"

            dsGroupMemberDetailRecord = DataAccess.ExecuteDataSet(s_SQL, dtGroupMembers, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMemberDetailRecord: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMemberDetailRecord
    End Function

    ''' <summary>
    ''' Gives the Detail rows for the person in g_peopleIDs(0) within the group in g_groupID, in
    ''' ascending ID order. Both globals must be set before the call; a missing first element is
    ''' logged and the method returns Nothing.
    ''' </summary>
    Public Function GetGroupMemberHistory(dtGroupMemberHistory As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMemberHistory As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.ID, groupMembers_Table.groupID,  groupMembers_Table.active, groupMembers_Table.actionDate, groupMembers_Table.positionInGroup, groupMembers_Table.notes " &
                    "FROM groupMembers_Table WHERE personID = " & g_peopleIDs(0) & " AND groupID = " & g_groupID & " AND rectype = " & sqlStr("Detail") &
                   " ORDER BY ID"

            dsGroupMemberHistory = DataAccess.ExecuteDataSet(s_SQL, dtGroupMemberHistory, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMemberHistory: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMemberHistory
    End Function

    ''' <summary>
    ''' Gathers one person's Detail rows across every group and adds each group name through
    ''' groups_Table. Rows are ordered by group and then by row ID, so each group's rows sit
    ''' together; groups_Table.ID is aliased as groupID, so readers use that column name.
    ''' </summary>
    Public Function GetGroupsForProfile(dtGroupsForProfile As String, s_peopleID As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupsForProfile As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.ID, groups_Table.ID as groupID, groups_Table.groupName, groupMembers_Table.active, groupMembers_Table.actionDate, groupMembers_Table.positionInGroup, groupMembers_Table.notes " &
                    "FROM groupMembers_Table INNER JOIN groups_Table ON groupMembers_Table.groupID = groups_Table.ID WHERE personID = " & sqlStr(s_peopleID) & " AND rectype = " & sqlStr("Detail") &
                   " ORDER BY groups_Table.ID, groupMembers_Table.ID"

            dsGroupsForProfile = DataAccess.ExecuteDataSet(s_SQL, dtGroupsForProfile, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupsForProfile: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupsForProfile
    End Function
    ''' <summary>
    ''' Looks up a single Detail row by its own ID together with its group name. If the ID belongs
    ''' to a Master row, the rectype filter returns an empty table rather than that row.
    ''' </summary>
    Public Function GetMemberDetailRecord(dtGroupMember As String, s_recordID As Long) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsMemberDetailRecord As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.groupID, groupMembers_Table.positionInGroup, groupMembers_Table.actionDate, groupMembers_Table.active, groupMembers_Table.notes, groupMembers_Table.personID, groups_Table.groupName " &
                        "FROM groupMembers_Table INNER JOIN groups_Table ON " &
                        "groups_Table.ID = groupMembers_Table.GroupID " &
                       "WHERE groupMembers_Table.ID = " & s_recordID & " AND rectype = " & sqlStr("Detail")

            dsMemberDetailRecord = DataAccess.ExecuteDataSet(s_SQL, dtGroupMember, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetMemberDetailRecord: " & ex.Message & " : " & ex.StackTrace &
                                    System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********
        End Try
        Return dsMemberDetailRecord
    End Function

    ''' <summary>
    ''' Same lookup as GetMemberDetailRecord, but returns only groupID and groupName.
    ''' </summary>
    Public Function GetMemberDetailRecordByID(dtGroupMember As String, g_recordID As Long) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsMemberDetailRecord As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.groupID, groups_Table.groupName " &
                        "FROM groupMembers_Table INNER JOIN groups_Table ON " &
                        "groupMembers_Table.groupID = groups_Table.ID " &
                       "WHERE groupMembers_Table.ID = " & g_recordID & " AND rectype = " & sqlStr("Detail")

            dsMemberDetailRecord = DataAccess.ExecuteDataSet(s_SQL, dtGroupMember, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetMemberDetailRecordByID: " & ex.Message & " : " & ex.StackTrace &
                                    System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********
        End Try
        Return dsMemberDetailRecord
    End Function
    ''' <summary>
    ''' Edits the position, action date and notes of one row chosen by its ID alone; active, rectype
    ''' and the keys stay as they are. There is no rectype filter, so the ID alone decides which row
    ''' changes, whatever its kind.
    ''' </summary>
    Public Function UpdateMemberDetailRecord(groupMember As cGroupMember, s_recordID As Integer) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty  'SQL statement
        Dim b_flag As Boolean = False            'whether SQL succeeded

        Try
            'Setup the UPDATE query
            s_SQL = "UPDATE groupMembers_Table SET positionInGroup = " & sqlStr(groupMember.positionInGroup) & " , " &
                           " actionDate = " & sqlStr(groupMember.actionDate.ToString("yyyy-MM-dd")) & " , " &
                           " notes = " & sqlStr(groupMember.notes) &
                         " WHERE ID = " & s_recordID

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.UpdateMemberDetailRecord: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)

        End Try
        Return b_flag
    End Function

    ''' <summary>
    ''' Returns every column of one person's Detail rows in one group, highest ID first, so row 0 is
    ''' the most recently added row whenever IDs grow with each insert.
    ''' </summary>
    Public Function GetGroupMemberDetailRecords(dtGroupMemberDetailRecords As String, s_groupID As Long, s_peopleID As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMemberDetailRecords As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT * FROM groupMembers_Table WHERE personID = " & sqlStr(s_peopleID) & " AND rectype = " & sqlStr("Detail") &
                    " AND groupID = " & s_groupID & " ORDER BY ID DESC"

            dsGroupMemberDetailRecords = DataAccess.ExecuteDataSet(s_SQL, dtGroupMemberDetailRecords, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMemberDetailRecords: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMemberDetailRecords
    End Function

    ''' <summary>
    ''' Selects only Master rows with active = 1 for the given group and person, so the table comes
    ''' back empty for an inactive member.
    ''' </summary>
    Public Function GetMasterRecord(dtGroupMemberMasterRecord As String, s_peopleId As Integer, s_groupID As Integer) As DataSet
        'This is used to delete the master record when the member is deleted. 
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsMasterRecord As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT * FROM groupMembers_Table WHERE rectype = " & sqlStr("Master") & " AND active = 1 " &
            " AND groupID = " & s_groupID & " AND personID = " & s_peopleId

            dsMasterRecord = DataAccess.ExecuteDataSet(s_SQL, dtGroupMemberMasterRecord, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetMasterRecord: " & ex.Message & " : " & ex.StackTrace &
               System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsMasterRecord
    End Function

    ''' <summary>
    ''' Deletes the Master rows for the person and group within the current rescue. The statement
    ''' has no active condition, so each matching Master row is removed whatever its flag, while
    ''' Detail rows stay.
    ''' </summary>
    Public Function DeleteGroupMemberMasterRecord(s_groupID As Long, s_peopleId As Integer) As Boolean
        'The criteria is set to the master record being active and this function is only called if the member is active.
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim b_flag As Boolean = False  'whether SQL succeeded
        Try
            s_SQL = "DELETE from groupMembers_Table WHERE personID = " & s_peopleId & " AND rescueID = " & g_rescueID & " AND groupID = " & s_groupID &
                    " AND rectype = " & sqlStr("Master")

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception

            CommonHelper.WriteErrorLog("Error occurred: groupsDB.DeleteGroupMemberMasterRecord: " & ex.Message & " : " & ex.StackTrace &
                 System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) ' ********** WriteErrorLog *********
        End Try

        Return b_flag
    End Function

    ''' <summary>
    ''' Moves every groupMembers_Table row of person s_peopleId to personTransferredTo.ID, whatever
    ''' its rectype, group or rescue. If person 12 is moved to 40, all rows with personID 12 then
    ''' carry 40; if both people had Master rows in one group, that group then holds two Master rows
    ''' for person 40.
    ''' </summary>
    Public Function TransferGroupRecords(personTransferredTo As cPeople, s_peopleId As Integer) As Boolean
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim b_flag As Boolean = False  'whether SQL succeeded

        Try
            s_SQL = "UPDATE groupMembers_Table SET personID = " & personTransferredTo.ID &
                " WHERE personID = " & s_peopleId

            b_flag = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception

            CommonHelper.WriteErrorLog("Error occurred: groupsDB.TransferGroupRecords: " & ex.Message & " : " & ex.StackTrace &
                 System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) ' ********** WriteErrorLog *********
        End Try

        Return b_flag
    End Function
    ''' <summary>
    ''' Lists the active Detail rows of the current rescue with person and group names, sorted by
    ''' last name and then first name; the inner joins drop rows whose group or person row is
    ''' missing.
    ''' </summary>
    Public Function GetGroupMemberSearchRecords(dtGroupMemberSearchRecords As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMemberSearchRecords As DataSet = Nothing
        Try

            'SQL setup
            s_SQL = "SELECT groupMembers_Table.ID, people_Table.ID As personID, groupMembers_Table.groupID, people_Table.lastName, people_Table.firstName, groups_Table.groupName, groupMembers_Table.positionInGroup, groupMembers_Table.notes, people_table.email, people_table.mailList " &
                  "FROM groups_Table INNER JOIN groupMembers_Table ON " &
                   "groups_Table.ID = groupMembers_Table.groupID JOIN " &
                   "people_Table ON groupMembers_Table.personID = people_Table.ID " &
                   "WHERE groupMembers_Table.rescueID = " & g_rescueID &
                   " AND groupMembers_Table.rectype = " & sqlStr("Detail") &
                   " AND groupMembers_Table.active = 1 " &
                   " ORDER BY people_Table.lastName, people_Table.firstName"

            dsGroupMemberSearchRecords = DataAccess.ExecuteDataSet(s_SQL, dtGroupMemberSearchRecords, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMemberSearchRecords: " & ex.Message & " : " & ex.StackTrace &
             System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMemberSearchRecords
    End Function

    ''' <summary>
    ''' Returns every Master row of one person, active or not, with no rescue filter.
    ''' </summary>
    Public Function GetGroupMembersForFrmPerson(dtGroupMembers As String, s_peopleId As String) As DataSet
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMembers As DataSet = Nothing

        Try

            'SQL setup
            s_SQL = "SELECT * FROM groupMembers_Table WHERE rectype = " & sqlStr("Master") & " AND personID = " & sqlStr(s_peopleId)
            dsGroupMembers = DataAccess.ExecuteDataSet(s_SQL, dtGroupMembers, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: groupsDB.GetGroupMembersForFrmPerson: " & ex.Message & " : " & ex.StackTrace &
             System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString) '******** WriteErrorLog *********

        End Try
        Return dsGroupMembers
    End Function

    ''' <summary>
    ''' Returns the ID of the newest Master row in group g_groupID, taken as the highest ID. The
    ''' final lookup sits outside the Try, so the exception reaches the caller instead of being
    ''' logged if the query failed, returned no row, or the caller passed a table name other than
    ''' the literal dtGroupMasters.
    ''' </summary>
    Public Function getLastMasterRecordCreated(dtGroupMasters As String) As Integer ' used with getIDOfLastRecordCreated in commonHelper 
        Dim s_SQL As String = String.Empty   'SQL statement
        Dim dsGroupMasters As DataSet = Nothing
        Try
            'SQL setup
            s_SQL = "SELECT * FROM groupMembers_Table WHERE rectype = " & sqlStr("Master") & " AND groupID = " & g_groupID & " ORDER BY ID Desc"

            dsGroupMasters = DataAccess.ExecuteDataSet(s_SQL, dtGroupMasters, "")

        Catch ex As Exception

            CommonHelper.WriteErrorLog("Error occurred: groupsDB.getLastMasterRecordCreated: " & ex.Message & " : " & ex.StackTrace &
           System.Environment.NewLine & s_SQL & " : " & g_connShelterConnectionString)
        End Try

        ' Row 0 holds the highest ID because of the descending order, and the Object value is
        ' converted to the Integer result; for Master IDs 15, 21 and 30, the result is 30.
        Return dsGroupMasters.Tables("dtGroupMasters").Rows(0)("ID") 'Return the highest record ID created

    End Function
End Module
