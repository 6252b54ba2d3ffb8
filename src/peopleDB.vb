' Reads and writes people records in people_Table, and also touches animals_Table and
' artifacts_Table, for the rescue whose ID is held in the global g_rescueID. Each function builds
' its SQL as concatenated text and runs it through DataAccess.ExecuteDataSet, which fills a result
' table under a given name, or through DataAccess.ExecuteNonQuery for writes. Most functions catch
' exceptions, log the message, stack trace and SQL text through CommonHelper.WriteErrorLog, and
' then return Nothing, False or 0. Several functions take their row selection from globals rather
' than parameters (g_peopleIDs, g_personID, g_recordID, g_entityType), so callers must set those
' first. SetPCOGlobals uses that same selection to fill display globals with a formatted address
' block and a photo.
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices

''' <summary>
''' A Module, so its members are shared and called without an instance. Apart from the globals the
''' functions read and write, no state is kept between calls.
''' </summary>
Module peopleDB

    ''' <summary>
    ''' Returns the non-system people of the current rescue, sorted by last name and then first name
    ''' without regard to case, because of lower(). For example, "adams" sorts before "Baker". The
    ''' argument is ignored: the result table is always named "dtPeople", so callers must read
    ''' ds.Tables("dtPeople").
    ''' </summary>
    Public Function GetPeople(ByVal dtPeople As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT id, lastName, firstName, street,  street2, city, state, zip, phone, email, mailList, notes " _
                  & "FROM people_Table " _
                  & "WHERE systemRecord = 0 " _
                  & " AND rescueID = " & g_rescueID _
                  & " ORDER BY lower(lastName), lower(firstName)"
            ds = DataAccess.ExecuteDataSet(s_sql, "dtPeople", "")

        Catch ex As Exception
            ' The log line carries the failing SQL text after a line break, so the exact statement
            ' can be rerun when diagnosing a failure. The same pattern repeats in the functions
            ' below.
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPeople: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        ' If the query threw, ds is still Nothing here, so callers must check for Nothing before
        ' reading Tables.
        Return ds

    End Function

    ''' <summary>
    ''' Chooses the WHERE clause from the global g_entityType, which callers set before the call,
    ''' and names the result table after the argument. It recognises five values: All, Person, CorO,
    ''' Rescue and Hospital. Every branch sorts by lower(lastName) only, unlike GetPeople, which
    ''' also sorts on the first name.
    ''' </summary>
    Public Function GetPeopleByEntityType(ByVal dtPeople As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' "All" adds no entity condition, so every non-system row of the rescue is returned.
            If g_entityType = "All" Then
                s_sql = "SELECT ID, lastName, firstName, street,  street2, city, state, zip, mailList, phone, email, flag, notes " _
                      & "FROM people_Table " _
                      & "WHERE systemRecord = 0 " _
                      & " AND rescueID = " & g_rescueID _
                      & " ORDER BY lower(lastName)"

            ElseIf g_entityType = "Person" Then
                ' In this branch g_entityType is known to be "Person", so the condition matches
                ' rows whose entityType is exactly that text.
                s_sql = "SELECT ID, lastName, firstName, street,  street2, city, state, zip, mailList, phone, email, flag, notes " _
                      & "FROM people_Table " _
                      & "WHERE systemRecord = 0 " _
                      & " AND rescueID = " & g_rescueID _
                      & " AND entityType = " & CommonHelper.sqlStr(g_entityType) _
                      & " ORDER BY lower(lastName)"
            ElseIf g_entityType = "CorO" Then
                ' "CorO" takes every row whose entityType is anything other than "Person". Under
                ' SQL rules, rows with a NULL entityType fail the <> test and are left out.
                s_sql = "SELECT ID, lastName, firstName, street,  street2, city, state, zip, mailList, phone, email, flag, notes " _
                   & "FROM people_Table " _
                   & "WHERE systemRecord = 0 " _
                   & " AND rescueID = " & g_rescueID _
                   & " AND entityType <> " & CommonHelper.sqlStr("Person") _
                   & " ORDER BY lower(lastName)"

            ElseIf g_entityType = "Rescue" Then
                ' "Rescue" and "Hospital" filter on the 0/1 rescue and hospital columns rather
                ' than on entityType. A row can therefore appear under one of these and also under
                ' Person or CorO.
                s_sql = "SELECT ID, lastName, firstName, street,  street2, city, state, zip, mailList, phone, email, flag, notes " _
                      & "FROM people_Table " _
                      & "WHERE systemRecord = 0 " _
                      & " AND rescueID = " & g_rescueID _
                      & " AND rescue = 1 " _
                      & " ORDER BY lower(lastName)"
            ElseIf g_entityType = "Hospital" Then
                s_sql = "SELECT ID, lastName, firstName, street,  street2, city, state, zip, mailList, phone, email, flag, notes " _
                      & "FROM people_Table " _
                      & "WHERE systemRecord = 0 " _
                      & " AND rescueID = " & g_rescueID _
                      & " AND hospital = 1 " _
                      & " ORDER BY lower(lastName)"
            End If

            ' If g_entityType matches none of the five strings, s_sql is still String.Empty at
            ' this point and is passed on unchanged.
            ds = DataAccess.ExecuteDataSet(s_sql, dtPeople, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPeopleByEntityType: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Returns only id and lastName for rows with hospital = 1 in the current rescue, ordered by
    ''' lastName without regard to case. The result table is named by the argument.
    ''' </summary>
    Public Function GetClinics(ByVal dtClinics As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT id, lastName " _
                  & "FROM people_Table " _
                  & "WHERE systemRecord = 0 " _
                  & " AND hospital = 1 " _
                  & " AND rescueID = " & g_rescueID _
                  & " ORDER BY lower(lastName)"
            ds = DataAccess.ExecuteDataSet(s_sql, dtClinics, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetClinics: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Has the same shape as GetClinics but filters on rescue = 1, returning id and lastName of the
    ''' rescue-flagged rows.
    ''' </summary>
    Public Function GetRescues(ByVal dtRescues As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT id, lastName " _
                  & "FROM people_Table " _
                  & "WHERE systemRecord = 0 " _
                  & " AND rescue = 1 " _
                  & " AND rescueID = " & g_rescueID _
                  & " ORDER BY lower(lastName)"
            ds = DataAccess.ExecuteDataSet(s_sql, dtRescues, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetRescues: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Builds a single INSERT from a cPeople object and returns ExecuteNonQuery's result, or False
    ''' if building or running the statement throws. rescueID is taken from g_rescueID, not from the
    ''' object, and no ID column is supplied.
    ''' </summary>
    Public Function InsertPerson(ByVal person As cPeople) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim b_ret = False
        Dim s_systemRecord As Integer
        Dim s_mailList As Integer
        Dim s_rescue As Integer
        Dim s_clinic As Integer
        Dim s_flag As Integer

        Try

            ' Each Boolean property becomes 1 or 0 for its integer column. For example, mailList
            ' True gives 1 and False gives 0. IIf returns an Object, which is converted to Integer
            ' on assignment.
            s_systemRecord = IIf(person.systemRecord.Equals(True), 1, 0)
            s_mailList = IIf(person.mailList.Equals(True), 1, 0)
            s_rescue = IIf(person.rescue.Equals(True), 1, 0)
            ' The hospital property is held in s_clinic and written to the hospital column.
            s_clinic = IIf(person.hospital.Equals(True), 1, 0)
            s_flag = IIf(person.flag.Equals(True), 1, 0)

            ' The column list and the VALUES list are matched by position: 27 names and 27 values
            ' in the same order. Adding or removing a field means editing both lists at the same
            ' position. dateEntered is written as text in the year-first, 24-hour pattern
            ' yyyy-MM-dd HH:mm:ss. Text values go through CommonHelper.sqlStr, while g_rescueID
            ' and the 0/1 flags are concatenated directly.
            s_sql = "INSERT INTO people_Table(" _
                  & "rescueID, " _
                  & "rescueAcronym, " _
                  & "dateEntered, " _
                  & "enteredBy, " _
                  & "systemRecord, " _
                  & "firstName, " _
                  & "lastName, " _
                  & "MI, " _
                  & "street, " _
                  & "street2, " _
                  & "city, " _
                  & "state, " _
                  & "zip, " _
                  & "phone, " _
                  & "otherPhone, " _
                  & "email, " _
                  & "mailList, " _
                  & "website, " _
                  & "contact, " _
                  & "rescueContact, " _
                  & "reasonForMailListExclusion, " _
                  & "notes, " _
                  & "entityType, " _
                  & "rescue, " _
                  & "hospital, " _
                  & "flag, " _
                  & "flagReason) VALUES (" _
                  & g_rescueID & " , " _
                  & CommonHelper.sqlStr(person.rescueAcronym) & " , " _
                  & CommonHelper.sqlStr(person.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " _
                  & CommonHelper.sqlStr(person.enteredBy) & " , " _
                  & s_systemRecord & " , " _
                  & CommonHelper.sqlStr(person.firstName) & " , " _
                  & CommonHelper.sqlStr(person.lastName) & " , " _
                  & CommonHelper.sqlStr(person.MI) & " , " _
                  & CommonHelper.sqlStr(person.street) & " , " _
                  & CommonHelper.sqlStr(person.street2) & " , " _
                  & CommonHelper.sqlStr(person.city) & " , " _
                  & CommonHelper.sqlStr(person.state) & " , " _
                  & CommonHelper.sqlStr(person.zip) & " , " _
                  & CommonHelper.sqlStr(person.phone) & " , " _
                  & CommonHelper.sqlStr(person.otherPhone) & " , " _
                  & CommonHelper.sqlStr(person.email) & " , " _
                  & s_mailList & " , " _
                  & CommonHelper.sqlStr(person.website) & " , " _
                  & CommonHelper.sqlStr(person.contact) & " , " _
                  & CommonHelper.sqlStr(person.rescueContact) & " , " _
                  & CommonHelper.sqlStr(person.reasonForMailListExclusion) & " , " _
                  & CommonHelper.sqlStr(person.notes) & " , " _
                  & CommonHelper.sqlStr(person.entityType) & " , " _
                  & s_rescue & " , " _
                  & s_clinic & " , " _
                  & s_flag & " , " _
                  & CommonHelper.sqlStr(person.flagReason) & ")"

            ' This returns whatever Boolean ExecuteNonQuery reports. A thrown exception skips the
            ' assignment, so b_ret stays False.
            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.InsertPerson: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function

    ''' <summary>
    ''' Rewrites the editable columns of the single row whose ID is s_peopleId. The WHERE clause has
    ''' no rescueID condition. rescueID, rescueAcronym, dateEntered, enteredBy, systemRecord, MI and
    ''' reasonForMailListExclusion are left unchanged; the exclusion reason changes only through
    ''' RemoveFromMailList and PutOnMailList.
    ''' </summary>
    Public Function UpdatePerson(ByVal person As cPeople, ByVal s_peopleId As Integer) As Boolean
        ' These four conversions run before the Try, so an exception raised here reaches the
        ' caller instead of being logged.
        Dim s_mailList As Integer = IIf(person.mailList.Equals(True), 1, 0)
        Dim s_rescue As Integer = IIf(person.rescue.Equals(True), 1, 0)
        Dim s_clinic As Integer = IIf(person.hospital.Equals(True), 1, 0)
        Dim s_flag As Integer = IIf(person.flag.Equals(True), 1, 0)
        Dim s_sql As String = String.Empty
        Dim b_ret = False

        Try

            ' The SET list has no trailing comma before WHERE because flagReason is the last item.
            ' A new column must be added before it, followed by " , ".
            s_sql = "UPDATE people_Table SET " _
                  & "firstName = " & CommonHelper.sqlStr(person.firstName) & " , " _
                  & " lastName = " & CommonHelper.sqlStr(person.lastName) & " , " _
                  & " street = " & CommonHelper.sqlStr(person.street) & " , " _
                  & " street2 = " & CommonHelper.sqlStr(person.street2) & " , " _
                  & " city = " & CommonHelper.sqlStr(person.city) & " , " _
                  & " state = " & CommonHelper.sqlStr(person.state) & " , " _
                  & " zip = " & CommonHelper.sqlStr(person.zip) & " , " _
                  & " phone = " & CommonHelper.sqlStr(person.phone) & " , " _
                  & " otherPhone = " & CommonHelper.sqlStr(person.otherPhone) & " , " _
                  & " email = " & CommonHelper.sqlStr(person.email) & " , " _
                  & " mailList = " & s_mailList & " , " _
                  & " website = " & CommonHelper.sqlStr(person.website) & " , " _
                  & " contact = " & CommonHelper.sqlStr(person.contact) & " , " _
                  & " rescueContact = " & CommonHelper.sqlStr(person.rescueContact) & " , " _
                  & " notes = " & CommonHelper.sqlStr(person.notes) & " , " _
                  & " entityType = " & CommonHelper.sqlStr(person.entityType) & " , " _
                  & " rescue = " & s_rescue & " , " _
                  & " hospital = " & s_clinic & " , " _
                  & " flag = " & s_flag & " , " _
                  & " flagReason = " & CommonHelper.sqlStr(person.flagReason) _
                  & " WHERE ID = " & s_peopleId

            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.UpdatePerson: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function
    ''' <summary>
    ''' Writes s_name into the location text of every animals_Table row whose personID is
    ''' s_peopleID, so the animals' stored location follows the person's name. If no row matches,
    ''' the statement still runs and changes nothing.
    ''' </summary>
    Public Function UpdatePersonInAnimalsTable(ByVal s_name As String, ByVal s_peopleID As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim b_ret = False

        Try

            s_sql = "UPDATE animals_Table SET location = " & CommonHelper.sqlStr(s_name) _
                  & " WHERE personID = " & s_peopleID
            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.UpdatePersonInAnimalsTable: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function

    ''' <summary>
    ''' Deletes the person whose ID is the first element of the global g_peopleIDs. Any later
    ''' elements are ignored, and callers must fill the collection before calling.
    ''' </summary>
    Public Function DeletePerson() As Boolean

        Dim s_sql As String = String.Empty
        Dim b_ret = False

        Try

            ' If g_peopleIDs is empty or unset, Item(0) throws inside the Try, so the error is
            ' logged and False is returned.
            s_sql = "DELETE from people_Table WHERE ID = " & g_peopleIDs.Item(0)
            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.DeletePerson: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function

    ''' <summary>
    ''' Takes a person off the mailing list by setting mailList to 0 and storing the given reason in
    ''' reasonForMailListExclusion.
    ''' </summary>
    Public Function RemoveFromMailList(ByVal s_reason As String, ByVal s_peopleId As Integer) As Boolean
        Dim b_ret = True
        Dim s_sql As String = String.Empty

        Try

            s_sql = "UPDATE people_Table SET " _
                  & "mailList = 0 " _
                  & " ,  reasonForMailListExclusion = " & CommonHelper.sqlStr(s_reason) _
                  & " WHERE ID = " & s_peopleId

            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.RemoveFromMailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function

    ''' <summary>
    ''' Reverses RemoveFromMailList: it sets mailList to 1 and writes String.Empty, through sqlStr,
    ''' in place of the stored exclusion reason.
    ''' </summary>
    Public Function PutOnMailList(ByVal s_peopleId As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim b_ret = True

        Try

            s_sql = "UPDATE people_Table SET " _
                  & "mailList = 1 " _
                  & " ,  reasonForMailListExclusion = " & CommonHelper.sqlStr(String.Empty) _
                  & " WHERE ID = " & s_peopleId

            b_ret = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.PutOnMailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return b_ret

    End Function

    ''' <summary>
    ''' Has no systemRecord condition and no ORDER BY, so system records are included and rows come
    ''' back in whatever order the database returns them.
    ''' </summary>
    Public Function GetPeopleOnMailList(ByVal dtmailList As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT ID, lastName, firstName, street, street2, city, state, zip, mailList, reasonForMailListExclusion " _
                  & "FROM people_Table " _
                  & "WHERE mailList = 1 " _
                  & " AND rescueID = " & g_rescueID
            ds = DataAccess.ExecuteDataSet(s_sql, dtmailList, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPeopleOnMailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the complement of GetPeopleOnMailList by testing mailList = 0, and adds the email
    ''' column. Rows whose mailList is NULL match neither query.
    ''' </summary>
    Public Function getPeopleNotOnMailList(ByVal dtMailList As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT ID, lastName, firstName, street, street2, city, state, zip, email, mailList, reasonForMailListExclusion " _
                  & "FROM people_Table " _
                  & "WHERE mailList = 0 " _
                  & " AND rescueID = " & g_rescueID
            ds = DataAccess.ExecuteDataSet(s_sql, dtMailList, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.getPeopleNotOnMailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns every column of every mailList = 1 row for the current rescue. No condition on ID is
    ''' applied.
    ''' </summary>
    Public Function GetPeopleByIdAndMailList(ByVal dtPeople As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT * FROM people_Table WHERE mailList = 1 " _
                  & " AND rescueID = " & g_rescueID
            ds = DataAccess.ExecuteDataSet(s_sql, dtPeople, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPeopleByIdAndMailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Returns one row holding dateEntered when the given person's dateEntered is later than a
    ''' fixed cutoff held as a text literal; otherwise it returns an empty table. Callers tell the
    ''' two cases apart by Rows.Count. There is no rescueID condition.
    ''' </summary>
    Public Function CheckforRecentAdds(ByVal dtRecentAdds As String, ByVal s_peopleID As Long) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            s_sql = "SELECT dateEntered FROM people_Table WHERE ID = " & s_peopleID _
                  & " AND dateEntered > " & CommonHelper.sqlStr("2012-12-15")
            ds = DataAccess.ExecuteDataSet(s_sql, dtRecentAdds, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.CheckforRecentAdds: " & ex.Message() & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function


    ''' <summary>
    ''' Proposes the next people ID as the highest ID in the current rescue plus one. For example,
    ''' if the highest ID is 57 the result is 58, and if the rescue has no rows the result is 1.
    ''' Only rows with this g_rescueID are considered.
    ''' </summary>
    Public Function GetPeopleIDToAssign() As Long

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            s_sql = "SELECT ID FROM people_Table " _
                  & "WHERE rescueID = " & g_rescueID _
                  & " ORDER BY ID DESC"
            ds = DataAccess.ExecuteDataSet(s_sql, "dtPeople", "")

            ' get last ID add 1
            If ds.Tables("dtPeople").Rows.Count = 0 Then
                Return 1
            Else
                ' Row 0 holds the largest ID because of ORDER BY ID DESC. Item returns an Object,
                ' so the + 1 is late-bound and the result is converted to Long on return.
                Return ds.Tables("dtPeople").Rows(0).Item("ID") + 1
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPeopleIDToAssign: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try
        ' This line is reached only after an exception, because both branches above return. The
        ' function then ends without a Return and yields the Long default of 0.
        If ds IsNot Nothing Then ds.Clear()

    End Function

    ''' <summary>
    ''' Reads the largest ID in the whole people_Table, across all rescues. It gives the ID of a row
    ''' just inserted by InsertPerson only if that row holds the table's highest ID. On an empty
    ''' table, Rows(0) throws, the error is logged, and 0 is returned.
    ''' </summary>
    Public Function GetPersonIDJustAssigned() As Integer

        Dim s_sql As String = String.Empty
        Dim ret As Integer = 0

        Try

            s_sql = "SELECT ID FROM people_Table ORDER BY ID desc"
            Dim ds = DataAccess.ExecuteDataSet(s_sql, "dtPersonRecs", "")

            ret = ds.Tables("dtPersonRecs").Rows(0).item("ID")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPersonIDJustAssigned: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Returns every column of the row with the given ID, without a rescue condition. If the ID
    ''' does not exist, the table has zero rows.
    ''' </summary>
    Public Function GetPerson(ByVal dtPerson As String, ByVal s_peopleId As Integer) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT * FROM people_Table WHERE ID = " & s_peopleId
            ds = DataAccess.ExecuteDataSet(s_sql, dtPerson, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPerson: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Returns the rows whose enteredBy equals s_userId, highest ID first, so Rows(0) is the
    ''' highest-ID record entered by that user.
    ''' </summary>
    Public Function GetPersonLastName(ByVal dtPeople As String, ByVal s_userId As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT ID, lastName, enteredBy " _
                  & "FROM people_Table " _
                  & "WHERE enteredBy = " & CommonHelper.sqlStr(s_userId) _
                  & " ORDER BY ID DESC"

            ds = DataAccess.ExecuteDataSet(s_sql, dtPeople, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPersonLastName: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function
    ''' <summary>
    ''' Builds "lastName, firstName" for the global g_personID, so fields A and B give "A, B". The
    ''' ID is passed through sqlStr, so it is compared as a string literal.
    ''' </summary>
    Public Function GetPersonName() As String
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Dim s_personNames As String
        Try

            ' get the person name
            s_sql = "SELECT lastName, firstName FROM people_Table " _
                 & "WHERE ID = " & CommonHelper.sqlStr(g_personID)
            ds = DataAccess.ExecuteDataSet(s_sql, "dtPerson", "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPersonName: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        ' This read happens outside the Try, so a failed query (ds Nothing) or a missing row
        ' throws to the caller instead of being logged.
        s_personNames = ds.Tables("dtPerson").Rows.Item(0).Item("lastName") + ", " + ds.Tables("dtPerson").Rows.Item(0).Item("firstName")
        Return s_personNames
    End Function


    ''' <summary>
    ''' Returns True only when the row with ID g_recordID has mailList = 1. Because the filter is in
    ''' the WHERE clause, any returned row means yes. After a logged exception the function ends
    ''' without a Return and yields False.
    ''' </summary>
    Public Function OnEmailList() As Boolean

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT mailList FROM people_Table " _
                  & "WHERE ID = " & g_recordID _
                  & " AND mailList = 1 "
            ds = DataAccess.ExecuteDataSet(s_sql, "dtPerson", "")

            ' Zero rows covers two cases: the person exists with mailList not equal to 1, or no
            ' row has that ID.
            If ds.Tables("dtPerson").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.OnEmailList: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

    End Function
    ''' <summary>
    ''' Counts the non-system people of the current rescue. The query returns one row with one
    ''' unnamed column, which is why the value is read with Item(0).
    ''' </summary>
    Public Function GetPCOsCount(ByVal dtPCOs As String) As Integer
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Dim totalRecs As Integer

        Try

            s_sql = "SELECT COUNT(ID) FROM people_Table " _
                  & "WHERE systemRecord = 0 " _
                  & " AND rescueID = " & g_rescueID
            ds = DataAccess.ExecuteDataSet(s_sql, dtPCOs, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPCOsCount: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        ' The count is read from the table named "dtPCOs", so the argument must be that name for
        ' the lookup to succeed. This read sits outside the Try, so a failed query throws to the
        ' caller.
        totalRecs = ds.Tables("dtPCOs").Rows.Item(0).Item(0)
        Return totalRecs

    End Function
    ''' <summary>
    ''' Selects the same eight name, address and phone columns that SetPCOGlobals reads, but for an
    ''' ID given as a parameter instead of g_peopleIDs(0).
    ''' </summary>
    Public Function GetPersonalInfo(ByVal dtPerson As String, ByVal peopleId As Integer) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT lastName, firstName, street, street2, city, state, zip, phone " _
                  & "FROM people_Table " _
                  & "WHERE ID = " & peopleId
            ds = DataAccess.ExecuteDataSet(s_sql, dtPerson, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: peopleDB.GetPersonalInfo: " & ex.Message() & " : " & ex.StackTrace + Environment.NewLine + s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds
    End Function
    ''' <summary>
    ''' Returns the photo artifacts attached to a person in the current rescue, filtered on
    ''' artifactType "Photo" and artifactEntity "Person". They are ordered by publicityRank
    ''' ascending, so Rows(0) holds the lowest rank.
    ''' </summary>
    Public Function GetPhotoForPeopleScreen(ByVal dtArtifact As String, ByVal s_personID As Integer) As DataSet

        CommonHelper.cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            s_sql = "Select * FROM artifacts_Table " _
                  & "WHERE rescueID = " & g_rescueID _
                  & " AND artifactType = " & CommonHelper.sqlStr("Photo") _
                  & " AND personID = " & s_personID _
                  & " AND artifactEntity = " & CommonHelper.sqlStr("Person") _
                  & " ORDER BY publicityRank"

            ds = DataAccess.ExecuteDataSet(s_sql, dtArtifact, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: artifactsDB.GetArtifactByArtifactID: " & ex.Message() & " : " & ex.StackTrace)
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Formats the first ID in g_peopleIDs into the multi-line text g_pcoIdentification and loads
    ''' that person's photo into g_pcoPhoto. There is no Try, so database or image errors reach the
    ''' caller. If no row is found, g_pcoIdentification keeps its previous value and g_pcoPhoto
    ''' stays Nothing.
    ''' </summary>
    Public Sub SetPCOGlobals()

        ' These are cleared first so that a person without a photo does not keep the previous
        ' person's image.
        g_objectIdentification = String.Empty
        g_pcoPhoto = Nothing

        Dim ds_Person As DataSet = New DataSet()
        Dim s_Lastname As String = String.Empty
        Dim s_Firstname As String = String.Empty
        Dim s_Street As String = String.Empty
        Dim s_Street2 As String = String.Empty
        Dim s_City As String = String.Empty
        Dim s_State As String = String.Empty
        Dim s_Zip As String = String.Empty
        Dim s_Phone As String = String.Empty

        ' get the person
        Dim s_sql As String = "SELECT lastName, firstName, street, street2, city, state, zip, phone " _
                            & "FROM people_Table " _
                            & "WHERE ID = " & g_peopleIDs(0)

        ' The New DataSet created above is replaced here by the one ExecuteDataSet returns.
        ds_Person = DataAccess.ExecuteDataSet(s_sql, "dtPerson", "")

        ' When the row exists, the text joins the following with CRLF: lastName (with ",
        ' firstName" when the trimmed first name is non-empty), street, street2 if present, "city,
        ' state  zip" with two spaces before the zip, and phone. That gives four lines without
        ' street2 and five with it.
        If ds_Person.Tables("dtPerson").Rows.Count > 0 Then

            ' Each column maps DBNull to an empty string. Otherwise every & is doubled, because a
            ' Windows Forms label treats a single & as a mnemonic prefix: "A & B" becomes "A &&
            ' B", which displays one ampersand.
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("lastName")) Then
                s_Lastname = String.Empty
            Else
                s_Lastname = ds_Person.Tables("dtPerson").Rows(0).Item("lastName")
                s_Lastname = s_Lastname.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("firstName")) Then
                s_Firstname = String.Empty
            Else
                s_Firstname = ds_Person.Tables("dtPerson").Rows(0).Item("firstName")
                s_Firstname = s_Firstname.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("street")) Then
                s_Street = String.Empty
            Else
                s_Street = ds_Person.Tables("dtPerson").Rows(0).Item("street")
                s_Street = s_Street.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("street2")) Then
                s_Street2 = String.Empty
            Else
                s_Street2 = ds_Person.Tables("dtPerson").Rows(0).Item("street2")
                s_Street2 = s_Street2.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("city")) Then
                s_City = String.Empty
            Else
                s_City = ds_Person.Tables("dtPerson").Rows(0).Item("city")
                s_City = s_City.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("state")) Then
                s_State = String.Empty
            Else
                s_State = ds_Person.Tables("dtPerson").Rows(0).Item("state")
                s_State = s_State.Replace("&", "&&")
            End If
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("zip")) Then
                s_Zip = String.Empty
            Else
                s_Zip = ds_Person.Tables("dtPerson").Rows(0).Item("zip")
                s_Zip = s_Zip.Replace("&", "&&")
            End If
            ' Phone is the only text field whose & characters are not doubled.
            If IsDBNull(ds_Person.Tables("dtPerson").Rows(0).Item("phone")) Then
                s_Phone = String.Empty
            Else
                s_Phone = ds_Person.Tables("dtPerson").Rows(0).Item("phone")
            End If

            ' see if there is a street2 or not
            If s_Street2 = String.Empty Then
                'no street 2
                ' see if a first name is present
                If (s_Firstname.Trim().Length > 0) Then
                    ' there is a first name
                    g_pcoIdentification = s_Lastname + ", " + s_Firstname + vbCrLf _
                         + s_Street + vbCrLf _
                         + s_City + ", " + s_State + "  " + s_Zip + vbCrLf _
                         + s_Phone
                Else
                    ' there is no first name
                    g_pcoIdentification = s_Lastname + vbCrLf _
                         + s_Street + vbCrLf _
                         + s_City + ", " + s_State + "  " + s_Zip + vbCrLf _
                         + s_Phone
                End If
            Else
                ' there is a street2
                ' see if a first name is present
                If (s_Firstname.Trim().Length > 0) Then
                    ' there is a first name
                    g_pcoIdentification = s_Lastname + ", " + s_Firstname + vbCrLf _
                       + s_Street + vbCrLf _
                       + s_Street2 + vbCrLf _
                       + s_City + ", " + s_State + "  " + s_Zip + vbCrLf _
                       + s_Phone
                Else
                    ' there is no first name
                    g_pcoIdentification = s_Lastname + vbCrLf _
                       + s_Street + vbCrLf _
                       + s_Street2 + vbCrLf _
                       + s_City + ", " + s_State + "  " + s_Zip + vbCrLf _
                       + s_Phone
                End If
            End If


            ' get the person's photo
            g_imagePath = String.Empty
            ' g_artifactEntity is a global. It is set to "Person" here, passed into the lookup,
            ' and stays set after this method returns.
            g_artifactEntity = "Person"

            ' Fetches the Photo artifact bytes for the same person. Nothing means there is no
            ' photo, and g_pcoPhoto is then left as Nothing.
            Dim imageData = artifactsDB.GetArtifactImageArtifactTypeId(g_artifactEntity, "Photo", g_peopleIDs(0))
            If Not imageData Is Nothing Then
                ' The MemoryStream is left open because Image.FromStream needs its source stream
                ' to remain available for the lifetime of the image.
                Dim ms = New MemoryStream(imageData)
                g_pcoPhoto = Image.FromStream(ms)
            End If

        End If

    End Sub

End Module
