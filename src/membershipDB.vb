''' <summary>
''' Reads and writes membership data for the current rescue by building SQL text through string
''' concatenation and running it with ExecuteNonQuery or ExecuteDataSet. One table holds membership
''' type names per rescue. A second table holds "Master" rows, found by person, rescue and rectype,
''' and "Detail" rows, found by their own ID; the rectype column tells them apart. Several methods
''' read shared globals rather than parameters: g_rescueID scopes most statements, g_recordID picks
''' the type row to change, and g_peopleIDs(0) supplies the person for a new Master row, so callers
''' must set these first. Writers return the Boolean from ExecuteNonQuery, or False when an
''' exception is caught and logged with the statement text. Readers return the DataSet, or Nothing
''' in that case; most methods that format dates first call cultureSpecificDateFormat("USA").
''' </summary>
Module membershipDB

    ''' <summary>
    ''' Adds one type row owned by the current rescue. rescueID comes from g_rescueID, not from the
    ''' object, so a type saved while another rescue is active is stored under that rescue. Returns
    ''' False both when ExecuteNonQuery reports failure and when building the statement throws.
    ''' </summary>
    Public Function InsertMembershipType(membershipType As cMembershipType) As Boolean

        ' Called with "USA" before any date is turned into text, the same way as in the other
        ' writers in this module.
        cultureSpecificDateFormat("USA")
        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            ' The numeric rescueID is concatenated bare, while text and date values pass through
            ' sqlStr. dateEntered keeps its time on a 24-hour clock, so a value at 2:07:09 PM is
            ' written with 14:07:09.
            sqlString = "INSERT INTO membershipTypes_Table(rescueID, rescueAcronym, dateEntered, enteredBy, membershipType) VALUES (" &
                          g_rescueID & " , " &
                          sqlStr(membershipType.rescueAcronym) & " , " &
                          sqlStr(membershipType.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                          sqlStr(membershipType.enteredBy) & " , " &
                          sqlStr(membershipType.membershipType) & ")"

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception

            ' Logs the exception together with the statement that was built, so a failed insert
            ' can be reproduced from the log; boolOK stays False.
            WriteErrorLog("Error occurred: membershipDB.InsertMembershipType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)
    End Function
    ''' <summary>
    ''' Renames the type row whose ID the caller has stored in g_recordID, so that global must be
    ''' set before the call. An error box is shown when ExecuteNonQuery reports failure.
    ''' </summary>
    Public Function UpdateMembershipType(membershipType As cMembershipType) As Boolean

        cultureSpecificDateFormat("USA")
        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            ' Only the membershipType text changes; rescueAcronym, dateEntered and enteredBy on
            ' the row keep their values.
            sqlString = "UPDATE membershipTypes_Table SET membershipType = " & sqlStr(membershipType.membershipType) & " WHERE ID = " & g_recordID

            boolOK = ExecuteNonQuery(sqlString, "")
            If boolOK = False Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            End If

            ' On the normal path the function returns here whether or not the statement succeeded,
            ' so the line after End Try is not reached.
            Return boolOK

        Catch ex As Exception

            WriteErrorLog("Error occurred: membershipDB.UpdateMembershipType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try
        ' Reached only when the Try block throws. The function then ends without a Return and
        ' yields False, the default for Boolean.
        g_message = "Membership Type Modified"
    End Function
    ''' <summary>
    ''' Adds one row for membership.personID, with the record type taken from the object. The three
    ''' Boolean flags are stored as 1 or 0.
    ''' </summary>
    Public Function InsertMembershipRecord(membership As cMemberShip) As Boolean

        Dim i_electronic As Integer
        Dim i_inKind As Integer
        Dim i_thankYou As Integer

        cultureSpecificDateFormat("USA")

        ' IIf returns Object, so the 1 or 0 is converted into the Integer: True gives 1 and False
        ' gives 0. The values are then concatenated as bare numbers below.
        i_electronic = IIf(membership.electronic.Equals(True), 1, 0)
        i_inKind = IIf(membership.inKind.Equals(True), 1, 0)
        i_thankYou = IIf(membership.thankYou.Equals(True), 1, 0)

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            ' personID and amount go into the text without sqlStr. receivedDate and expirationDate
            ' keep only the day, so a value at 14:07 on some day is written as that day alone in
            ' yyyy-MM-dd form.
            sqlString = "INSERT INTO membership_Table(rescueID, rescueAcronym, dateEntered, enteredBy, personID, rectype, receivedDate, amount, newOrRenewal, electronic, inKind, membershipType, expirationDate, thankYou, notes) VALUES (" &
                          g_rescueID & " , " &
                          sqlStr(membership.rescueAcronym) & " , " &
                          sqlStr(membership.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                          sqlStr(membership.enteredBy) & " , " &
                          membership.personID & " , " &
                          sqlStr(membership.recType) & " , " &
                          sqlStr(membership.receivedDate.ToString("yyyy-MM-dd")) & " , " &
                          membership.amount & " , " &
                          sqlStr(membership.newOrRenewal) & " , " &
                          i_electronic & " , " &
                          i_inKind & " , " &
                          sqlStr(membership.membershipType) & " , " &
                          sqlStr(membership.expirationDate.ToString("yyyy-MM-dd")) & " , " &
                          i_thankYou & " , " &
                          sqlStr(membership.notes) & ")"

            ' Returns whatever ExecuteNonQuery reports; a thrown exception instead leaves boolOK
            ' False.
            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: membershipDB.InsertMembershipRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function


    ''' <summary>
    ''' Creates a Master row using the same column list as InsertMembershipRecord. It forces rectype
    ''' to "Master" and thankYou to 1, and takes the person from g_peopleIDs(0) rather than
    ''' membership.personID, so the caller must fill that array first.
    ''' </summary>
    Public Function InsertMasterRecord(membership As cMemberShip) As Boolean

        Dim i_electronic As Integer
        Dim i_inKind As Integer

        cultureSpecificDateFormat("USA")

        i_electronic = IIf(membership.electronic.Equals(True), 1, 0)
        i_inKind = IIf(membership.inKind.Equals(True), 1, 0)

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            ' membership.thankYou is not read here; every Master row gets the literal 1 in that
            ' position. An empty or unset g_peopleIDs makes the indexing throw, which the catch
            ' below turns into a False result.
            sqlString = "INSERT INTO membership_Table(rescueID, rescueAcronym, dateEntered, enteredBy, personID, rectype, receivedDate, amount, newOrRenewal, electronic, inKind,  membershipType, expirationDate, thankYou, notes) VALUES (" &
                          g_rescueID & " , " &
                          sqlStr(membership.rescueAcronym) & " , " &
                          sqlStr(membership.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                          sqlStr(membership.enteredBy) & " , " &
                          g_peopleIDs(0) & " , " &
                          sqlStr("Master") & " , " &
                          sqlStr(membership.receivedDate.ToString("yyyy-MM-dd")) & " , " &
                          membership.amount & " , " &
                          sqlStr(membership.newOrRenewal) & " , " &
                          i_electronic & " , " &
                          i_inKind & " , " &
                          sqlStr(membership.membershipType) & " , " &
                          sqlStr(membership.expirationDate.ToString("yyyy-MM-dd")) & " , " &
                          " 1 , " &
                          sqlStr(membership.notes) & ")"

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: membershipDB.InsertMasterRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function
    ''' <summary>
    ''' Edits one row chosen by its ID in s_recordID, with no rectype or rescueID condition, so it
    ''' works on whichever row has that ID. newOrRenewal, personID and the entry fields are left
    ''' unchanged.
    ''' </summary>
    Public Function UpdateMembershipRecord(membership As cMemberShip, s_recordID As Long) As Boolean

        Dim i_electronic As Integer
        Dim i_inKind As Integer

        cultureSpecificDateFormat("USA")

        i_electronic = IIf(membership.electronic.Equals(True), 1, 0)
        i_inKind = IIf(membership.inKind.Equals(True), 1, 0)

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try

            ' Each assignment is followed by " , " except notes, which runs straight into the
            ' WHERE clause, so any column added after notes needs its own separator.
            sqlString = "UPDATE membership_Table SET " &
                        "membershipType = " & sqlStr(membership.membershipType) & " , " &
                        " receivedDate = " & sqlStr(membership.receivedDate.ToString("yyyy-MM-dd")) & " , " &
                        " amount = " & membership.amount & " , " &
                        " electronic = " & i_electronic & " , " &
                        " inKind = " & i_inKind & " , " &
                        " expirationDate = " & sqlStr(membership.expirationDate.ToString("yyyy-MM-dd")) & " , " &
                        " notes = " & sqlStr(membership.notes) &
                       " WHERE ID = " & s_recordID

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: membershipDB.UpdateMembershipRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function
    ''' <summary>
    ''' Updates the Master row of s_peopleID within the current rescue. Rows are matched by person,
    ''' rescue and rectype, so every Master row that matches is changed.
    ''' </summary>
    Public Function UpdateMasterRecord(membership As cMemberShip, s_peopleID As Integer) As Boolean

        cultureSpecificDateFormat("USA")

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try

            ' Unlike UpdateMembershipRecord, this sets newOrRenewal and leaves amount, electronic
            ' and inKind alone.
            sqlString = "UPDATE membership_Table SET " &
                        "membershipType = " & sqlStr(membership.membershipType) & " , " &
                        " receivedDate = " & sqlStr(membership.receivedDate.ToString("yyyy-MM-dd")) & " , " &
                        " expirationDate = " & sqlStr(membership.expirationDate.ToString("yyyy-MM-dd")) & " , " &
                        " notes = " & sqlStr(membership.notes) & " , " &
                        " newOrRenewal = " & sqlStr(membership.newOrRenewal) &
                       " WHERE personID = " & s_peopleID & " AND rescueID = " & g_rescueID & " AND rectype = " & sqlStr("Master")

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: membershipDB.UpdateMasterRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function
    ''' <summary>
    ''' Removes one row by ID regardless of rectype or rescue, so it also deletes a Master row when
    ''' given that row's ID.
    ''' </summary>
    Public Function DeleteMembership(s_recordID As Long) As Boolean
        Dim sqlDelete As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            sqlDelete = "DELETE from membership_Table WHERE ID = " & s_recordID
            boolOK = ExecuteNonQuery(sqlDelete, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.DeleteMembership: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlDelete & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)
    End Function
    ''' <summary>
    ''' Removes every Master row for the person within the current rescue; the person's Detail rows
    ''' stay.
    ''' </summary>
    Public Function DeleteMasterRecord(s_peopleID As Integer) As Boolean
        Dim sqlDelete As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            sqlDelete = "DELETE from membership_Table WHERE personID = " & s_peopleID & " AND rescueID = " & g_rescueID & " AND rectype = " & sqlStr("Master")
            boolOK = ExecuteNonQuery(sqlDelete, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.DeleteMasterRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlDelete & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)
    End Function
    ''' <summary>
    ''' Deletes the type whose ID the caller stored in g_recordID, limited to the current rescue, so
    ''' an ID belonging to another rescue matches nothing. Nothing here touches membership_Table,
    ''' whose rows store the type name as text and keep it.
    ''' </summary>
    Public Function DeleteMembershipTypeRecord() As Boolean
        Dim sqlDelete As String = String.Empty
        Dim boolOK As Boolean = False

        Try
            sqlDelete = "DELETE from membershipTypes_Table WHERE membershipTypes_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID
            boolOK = ExecuteNonQuery(sqlDelete, "")
            If boolOK = False Then
                MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
            End If

            Return boolOK

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.DeleteMembershipTypeRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlDelete & " : " & g_connShelterConnectionString)
        End Try
        ' As in UpdateMembershipType, this runs only after an exception, and the function then
        ' returns False.
        g_message = "Membership Type Deleted"
    End Function
    ''' <summary>
    ''' Returns the person's Detail rows for the current rescue, earliest expiration first; among
    ''' rows with the same expiration, the earliest received comes first. dtMembershipDetailRecords
    ''' is handed to ExecuteDataSet along with the query.
    ''' </summary>
    Public Function GetMembershipRecords(dtMembershipDetailRecords As String, s_peopleID As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Long.Parse throws on an empty or non-numeric s_peopleID. The catch logs it and the
            ' method returns Nothing, so callers must handle a Nothing DataSet.
            sqlSelect = "SELECT ID, membershipType, receivedDate, expirationDate, amount, notes FROM membership_Table WHERE rectype = " & sqlStr("Detail") &
                                    " AND rescueID = " & g_rescueID & " AND personID = " & Long.Parse(s_peopleID) & " ORDER by expirationDate, receivedDate"
            ds = ExecuteDataSet(sqlSelect, dtMembershipDetailRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Uses the same filter as GetMembershipRecords but fewer columns and the latest expiration
    ''' first. When any rows exist, the first row holds the person's furthest Detail expiration.
    ''' </summary>
    Public Function GetMembershipDetailRecordByRescueId(dtMembershipDetailRecords As String, s_peopleID As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT ID, membershipType, expirationDate, notes, receivedDate FROM membership_Table WHERE rectype = " & sqlStr("Detail") &
                                        " AND rescueID = " & g_rescueID & " AND personID = " & Long.Parse(s_peopleID) & " ORDER by expirationDate DESC"
            ds = ExecuteDataSet(sqlSelect, dtMembershipDetailRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipDetailRecordByRescueId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Takes s_peopleID as an Integer, so no parsing can fail here. There is no rescueID condition,
    ''' so the person's Detail rows under every rescue come back, highest ID first.
    ''' </summary>
    Public Function GetMembershipDetailRecords(dtMembershipDetailRecords As String, s_peopleID As Integer) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT * FROM membership_Table WHERE rectype = " & sqlStr("Detail") &
                            " AND personID = " & s_peopleID & " order by ID Desc "
            ds = ExecuteDataSet(sqlSelect, dtMembershipDetailRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipDetailRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Looks for a Detail row of this person and rescue with the same type and the same expiration
    ''' day. The DataSet holds the IDs of matching rows; an empty table means there is no such row.
    ''' </summary>
    Public Function CheckForExistingMembership(dtMembershipDetailRecords As String, s_type As String, s_expirationDate As Date, s_peopleID As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Only the day part of s_expirationDate is used, so any time of day it carries plays
            ' no part in the match.
            sqlSelect = "SELECT ID FROM membership_Table WHERE rectype = " & sqlStr("Detail") &
                        " AND membershipType = " & sqlStr(s_type) & " AND rescueID = " & g_rescueID &
                        " AND personID = " & Long.Parse(s_peopleID) & " AND expirationDate = " & sqlStr(s_expirationDate.ToString("yyyy-MM-dd"))

            ds = ExecuteDataSet(sqlSelect, dtMembershipDetailRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.CheckForExistingMembership: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Fetches every column of the person's Master rows with no rescueID condition, so Master rows
    ''' under any rescue are returned.
    ''' </summary>
    Public Function GetMasterRecord(dtMembershipMasterRecord As String, s_peopleID As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT * FROM membership_Table WHERE rectype = " & sqlStr("Master") & " AND personID = " & Long.Parse(s_peopleID)
            ds = ExecuteDataSet(sqlSelect, dtMembershipMasterRecord, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMasterRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Reads one Detail row by ID within the current rescue; passing a Master row's ID returns an
    ''' empty table.
    ''' </summary>
    Public Function GetDetailRecord(dtMember As String, s_recordID As Integer) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT * FROM membership_Table WHERE rescueID = " & g_rescueID & " AND rectype = " & sqlStr("Detail") & " AND ID = " & s_recordID
            ds = ExecuteDataSet(sqlSelect, dtMember, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetDetailRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Lists ID and name for the current rescue's types in ascending ID order.
    ''' </summary>
    Public Function GetMembershipTypes(dtMembershipType As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT ID, membershipType FROM membershipTypes_Table WHERE rescueID = " & g_rescueID & " ORDER BY ID"
            ds = ExecuteDataSet(sqlSelect, dtMembershipType, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipTypes: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Returns every column of one type row of the current rescue; an ID from another rescue gives
    ''' an empty table.
    ''' </summary>
    Public Function GetMembershipTypeByID(dtMembershipType As String, s_recordID As Integer) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT * FROM membershipTypes_Table WHERE rescueID = " & g_rescueID & " AND ID = " & s_recordID
            ds = ExecuteDataSet(sqlSelect, dtMembershipType, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipTypeByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Same lookup as GetMembershipTypeByID, but it returns only the name and takes the ID as a
    ''' Long.
    ''' </summary>
    Public Function GetMembershipType(dtMembershipType As String, s_recordID As Long) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT membershipType FROM membershipTypes_Table WHERE rescueID = " & g_rescueID & " AND ID = " & s_recordID
            ds = ExecuteDataSet(sqlSelect, dtMembershipType, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Lists last name and website of people whose Master row has type "Business" and expires
    ''' strictly after today. A membership expiring today is left out, and no rescueID condition is
    ''' applied.
    ''' </summary>
    Public Function GetBusinessMembers(dtMembershipBusinessRecords As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlSelect = "SELECT people_Table.lastName, people_Table.website FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " &
                        sqlStr("Master") & " AND membershipType = " & sqlStr("Business") &
                        " AND expirationDate > " & sqlStr(Today.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName"

            ds = ExecuteDataSet(sqlSelect, dtMembershipBusinessRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetBusinessMembers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Picks one of four fixed queries by the value of s_currentFormerExpiringNever; any other
    ''' value leaves ds as Nothing. All branches except "Never" join people to their Master rows.
    ''' </summary>
    Public Function GetMembershipRecordsForQuery(dtMembershipQueryRecords As String, s_currentFormerExpiringNever As String, s_rescueAcronym As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            Select Case s_currentFormerExpiringNever
                Case "Current"
                    ' "Current" means expirationDate after today and "Former" means before today,
                    ' so a Master row expiring exactly today is in neither list.
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate > " & sqlStr(Today.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName, people_Table.firstName"
                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                Case "Former"
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate < " & sqlStr(Today.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName, people_Table.firstName"
                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                Case "Expiring"
                    ' This starting value is replaced in both branches below; it only gives the
                    ' variable a Date before the Select.
                    Dim s_expirationDate As Date = "1900-01-01"
                    Select Case s_rescueAcronym
                        Case "ROAR"
                            ' DateSerial builds December 31 of the current year directly. The
                            ' other branch parses "12/31/" plus the year with CDate, which reads
                            ' the text according to the current culture; read month-first, both
                            ' give the same date.
                            s_expirationDate = DateSerial(DateTime.Now.Year, 12, 31)
                        Case Else
                            s_expirationDate = CDate("12/31/" & DateTime.Now.Year)
                    End Select

                    ' Matches only Master rows whose expiration is exactly that December 31, so a
                    ' row expiring on any other day is not listed as expiring.
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate = " & sqlStr(s_expirationDate.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName, people_Table.firstName"
                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                Case "Never"
                    ' The LEFT JOIN with a null membership_Table.personID keeps only people who
                    ' have no membership row of any rectype. The person with people_Table ID 1 is
                    ' always excluded.
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table LEFT JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE membership_Table.personID is null AND people_Table.ID <> 1 ORDER BY people_Table.lastName, people_Table.firstName"
                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
            End Select

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipRecordsForQuery: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Same selection as GetMembershipRecordsForQuery with an added membershipType = s_type
    ''' condition. There is no "Never" case, so "Never" or any unknown value returns Nothing.
    ''' </summary>
    Public Function GetMembershipRecordsWithType(dtMembershipQueryRecords As String, s_currentFormerExpiringNever As String, s_type As String, s_rescueAcronym As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing
        Try
            Select Case s_currentFormerExpiringNever
                Case "Current"
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate > " & sqlStr(Today.ToString("yyyy-MM-dd")) & " AND membershipType = " & sqlStr(s_type) & " ORDER BY people_Table.lastName, people_Table.firstName"

                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                Case "Former"
                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email,people_Table.maillist , membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate < " & sqlStr(Today.ToString("yyyy-MM-dd")) & " AND membershipType = " & sqlStr(s_type) & " ORDER BY people_Table.lastName, people_Table.firstName"

                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                Case "Expiring"
                    Dim s_expirationDate As Date = "1900-01-01"
                    Select Case s_rescueAcronym
                        Case "ROAR"
                            s_expirationDate = DateSerial(DateTime.Now.Year, 12, 31)
                        Case Else
                            s_expirationDate = CDate("12/31/" & DateTime.Now.Year)
                    End Select

                    sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND expirationDate = " & sqlStr(s_expirationDate.ToString("yyyy-MM-dd")) & " AND membershipType = " & sqlStr(s_type) & " ORDER BY people_Table.lastName, people_Table.firstName"
                    ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
            End Select

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipRecordsWithType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Lists Master rows whose receivedDate falls between s_beginDate and s_endDate, both days
    ''' included. "Both" drops the newOrRenewal condition; any other value must match the column
    ''' text exactly.
    ''' </summary>
    Public Function GetNewRenewalMembers(dtMembershipQueryRecords As String, s_newOrRenewal As String, s_beginDate As DateTime, s_endDate As DateTime) As DataSet
        cultureSpecificDateFormat("USA")
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            If s_newOrRenewal = "Both" Then
                ' Both bounds are cut to yyyy-MM-dd, so a begin and end on the same day select
                ' that one day, whatever times the two arguments carry.
                sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.newOrRenewal, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND receivedDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND receivedDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName, people_Table.firstName"
                ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")
                ' Returns here, before the cultureSpecificDateFormat call that follows the If.
                Return (ds)
            Else
                sqlSelect = "SELECT people_Table.ID, membership_Table.personID, people_Table.lastName, people_Table.firstName, membership_Table.membershipType, membership_Table.newOrRenewal, membership_Table.receivedDate, membership_Table.expirationDate, people_Table.email, people_Table.maillist, membership_Table.notes, people_Table.street, people_Table.city, people_Table.state, people_Table.zip FROM people_Table INNER JOIN membership_Table on people_Table.ID = membership_Table.personID WHERE rectype = " & sqlStr("Master") &
                                " AND newOrRenewal = " & sqlStr(s_newOrRenewal) & " AND receivedDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND receivedDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " ORDER BY people_Table.lastName, people_Table.firstName"
                ds = ExecuteDataSet(sqlSelect, dtMembershipQueryRecords, "")

            End If
            ' Calls cultureSpecificDateFormat again, with g_rescueAcronym in place of "USA". The
            ' call is skipped on the "Both" path and whenever a query throws, because the catch
            ' follows it.
            cultureSpecificDateFormat(g_rescueAcronym)

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetNewRenewalMembers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Returns the person's Detail rows across every rescue, oldest received first. As with the
    ''' other string-ID readers, a non-numeric s_peopleID ends in a logged error and a result of
    ''' Nothing.
    ''' </summary>
    Public Function GetRecordsForProfile(dtMembershipDetailRecords As String, s_peopleID As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            sqlSelect = "SELECT ID, receivedDate, amount, expirationDate, notes FROM membership_Table WHERE personID = " & Long.Parse(s_peopleID) & " AND rectype = " & sqlStr("Detail") & " ORDER BY receivedDate"
            ds = ExecuteDataSet(sqlSelect, dtMembershipDetailRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetRecordsForProfile: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Returns every Detail row in the table, for all people and rescues, each with the person's
    ''' name, zip and email. A person with several Detail rows appears once per row.
    ''' </summary>
    Public Function GetMembershipRecordsForSearch(dtMembershipSearchRecords As String) As DataSet
        Dim sqlSelect As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' personID is aliased from people_Table.ID, which equals membership_Table.personID
            ' through the inner join.
            sqlSelect = "SELECT membership_Table.ID, people_Table.ID As personID, people_Table.lastName, people_Table.firstName, people_Table.zip, membership_Table.membershipType, people_Table.email, membership_Table.notes FROM membership_Table INNER JOIN people_Table on membership_Table.personID = people_Table.ID WHERE membership_Table.rectype = " & sqlStr("Detail") & " ORDER BY people_Table.lastName"
            ds = ExecuteDataSet(sqlSelect, dtMembershipSearchRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.GetMembershipRecordsForSearch: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlSelect & " : " & g_connShelterConnectionString)
        End Try

        Return (ds)
    End Function
    ''' <summary>
    ''' Reassigns the Detail rows of s_peopleID to s_gainingPersonID across every rescue. Master
    ''' rows stay with the original person: someone with one Master and three Detail rows keeps the
    ''' Master while the three Detail rows move.
    ''' </summary>
    Public Function TransferMembershipDetailRecs(s_gainingPersonID As Long, s_peopleID As Integer) As Boolean

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try

            sqlString = "UPDATE membership_Table SET personID = " & s_gainingPersonID &
                    " WHERE rectype = " & sqlStr("Detail") & " AND personID = " & s_peopleID

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.TransferMembershipDetailRecs: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function
    ''' <summary>
    ''' Moves every row of s_deletingPersonID, Master and Detail, across every rescue, to
    ''' s_gainingPersonID. No rows are merged, so afterwards the gaining person holds the Master
    ''' rows of both people.
    ''' </summary>
    Public Function TransferMasterAndDetailRecs(s_deletingPersonID As Long, s_gainingPersonID As Long) As Boolean

        Dim sqlString As String = String.Empty
        Dim boolOK As Boolean = False

        Try

            sqlString = "UPDATE membership_Table SET personID = " & s_gainingPersonID &
                    " WHERE personID = " & s_deletingPersonID

            boolOK = ExecuteNonQuery(sqlString, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: membershipDB.TransferMasterAndDetailRecs: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlString & " : " & g_connShelterConnectionString)
        End Try

        Return (boolOK)

    End Function
End Module
