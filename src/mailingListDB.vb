''' <summary>
''' Builds the people queries used for mailing-list selection and inserts a person's name and
''' address into mailingList_Table. The list queries read people_Table rows that are not system
''' records and that belong to g_rescueID. They then narrow those rows by a category string such as
''' NotMailList, MailListComplete, NoEmail, InvalidMail or onMailListEmail. GetPCOsForMailList reads
''' the category from the global g_mailListEntityType, while GetPCOsForMailListByDonationDate takes
''' it as an argument and joins donations. The three get checks each test one person against a
''' caller-supplied cutoff date, and the row count of the returned DataSet shows whether that person
''' qualifies.
''' </summary>
Module mailingListDB
    ''' <summary>
    ''' mailListRec has no declared type, so it is an Object and its ID, firstName and address
    ''' members are resolved at run time. A record that lacks one of these members throws; the
    ''' exception is logged and the result stays False.
    ''' </summary>
    Public Function AddMailingList(mailListRec) As Boolean
        Dim sql As String = String.Empty
        Dim result As Boolean = False
        Try
            ' personID takes the record's ID unquoted, so it must be numeric, while every text
            ' field goes through CommonHelper.sqlStr.
            sql = "INSERT INTO mailingList_Table(personID, firstName, lastName, street, city, state, zip) " &
                  "VALUES(" & mailListRec.ID & " , " & CommonHelper.sqlStr(mailListRec.firstName) & " , " & CommonHelper.sqlStr(mailListRec.lastName) & " , " & CommonHelper.sqlStr(mailListRec.street) &
                  " , " & CommonHelper.sqlStr(mailListRec.city) & " , " & CommonHelper.sqlStr(mailListRec.state) & " , " & CommonHelper.sqlStr(mailListRec.zip) & ")"
            result = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: mailingListDB.AddMailingList: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        Return result
    End Function

    Public Function GetPCOsForIncompleteAddresses(dtPeople As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Returns every non-system person of the current rescue, with no address condition and
            ' no ORDER BY.
            sql = "SELECT id, dateEntered, lastName, firstName, street,  street2, city, state, zip, phone, email, mailList, notes" &
                  " FROM people_Table" &
                  " WHERE systemRecord = 0 " &
                  " AND rescueID = " & g_rescueID

            ds = DataAccess.ExecuteDataSet(sql, dtPeople, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.GetPeoplesByEntityType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function


    Public Function GetPCOsForMailList(dtPeople As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        ' The base query already holds a WHERE clause, and each branch below only appends AND
        ' clauses plus an ORDER BY.
        sql = "SELECT id, dateEntered, lastName, firstName, street,  street2, city, state, zip, phone, email, mailList, notes" &
              " FROM people_Table" &
              " WHERE systemRecord = 0 " &
              " AND rescueID = " & g_rescueID

        Try
            ' String.Equals is case-sensitive. A category that matches no branch runs the base
            ' query unsorted, and a Nothing value throws inside the Try, so the method returns
            ' Nothing.
            If g_mailListEntityType.Equals("NotMailList") Then
                sql = sql & " AND mailList = 0 " & " ORDER BY lastName, firstName"

            ElseIf g_mailListEntityType.Equals("MailListComplete") Then
                ' A complete address needs street, city, state and zip all to differ from
                ' sqlStr(String.Empty). In SQL a NULL column also fails the != test, so NULL parts
                ' count as incomplete here.
                sql = sql & " AND mailList = 1 " &
                      " AND street !=" & sqlStr(String.Empty) &
                      " AND city !=" & sqlStr(String.Empty) &
                      " AND state !=" & sqlStr(String.Empty) &
                      " AND zip !=" & sqlStr(String.Empty) & " ORDER BY lastName, firstName"

            ElseIf g_mailListEntityType.Equals("NoEmail") Then
                sql = sql & " AND email =" & sqlStr(String.Empty) & " ORDER BY lastName, firstName"

            ElseIf g_mailListEntityType.Equals("InvalidMail") Then
                ' InvalidMail means a non-empty email with no @ anywhere, such as the value
                ' nameexample. onMailListEmail below selects the opposite case among non-empty
                ' emails and is further limited to mailList = 1.
                sql = sql & " AND email !=" & sqlStr(String.Empty) & " AND email NOT Like '%@%' ORDER BY lastName, firstName"

            ElseIf g_mailListEntityType.Equals("onMailListEmail") Then
                sql = sql & " AND mailList =1 " & " AND email !=" & sqlStr(String.Empty) & " AND email Like '%@%'" & " ORDER BY lastName, firstName"

            End If

            ds = DataAccess.ExecuteDataSet(sql, dtPeople, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.GetPeoplesByEntityType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    Public Function GetPCOsForMailListByDonationDate(dtPeople As String, entityType As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        ' The look-back is cMailListQuery.madeADonation years before today. With a value of 2,
        ' only donations dated on or after the same calendar day two years ago qualify.
        Dim d_lookBackYears As Date = DateAdd(DateInterval.Year, 0 - cMailListQuery.madeADonation, Today)
        ' The inner JOIN keeps only people who have at least one donation and returns one row per
        ' donation. A person with three donations in range therefore appears three times.
        sql = "SELECT " &
              "people_Table.id, people_Table.dateEntered, lastName, firstName, street,  street2, city, state, zip, phone, email, mailList, people_Table.notes " &
              "FROM people_Table " &
              "JOIN donations_Table on people_Table.ID = donations_Table.personID"

        Try
            ' Each category repeats the systemRecord and rescueID filters and opens the WHERE
            ' clause itself, because the date condition appended after the branches begins with
            ' AND. InCompleteAddress, which exists only here, puts its OR tests in parentheses so
            ' they stay inside that AND chain.
            If entityType.Equals("NotMailList") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND people_Table.mailList = 0 "

            ElseIf entityType.Equals("MailListComplete") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND people_Table.mailList = 1 " &
                      " AND people_Table.street !=" & sqlStr(String.Empty) &
                      " AND people_Table.city !=" & sqlStr(String.Empty) &
                      " AND people_Table.state !=" & sqlStr(String.Empty) &
                      " AND people_Table.zip !=" & sqlStr(String.Empty)

            ElseIf entityType.Equals("InCompleteAddress") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND (people_Table.street =" & sqlStr(String.Empty) &
                      " OR people_Table.city =" & sqlStr(String.Empty) &
                      " OR people_Table.state =" & sqlStr(String.Empty) &
                      " OR people_Table.zip =" & sqlStr(String.Empty) & ")"

            ElseIf entityType.Equals("NoEmail") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND people_Table.email =" & sqlStr(String.Empty)
            ElseIf entityType.Equals("InvalidMail") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND people_Table.email !=" & sqlStr(String.Empty) &
                      " AND people_Table.email NOT Like '%@%'"

            ElseIf entityType.Equals("onMailListEmail") Then
                sql = sql & " WHERE people_Table.systemRecord = 0 " &
                      " AND people_Table.rescueID = " & g_rescueID &
                      " AND people_Table.mailList =1 " &
                      " AND people_Table.email !=" & sqlStr(String.Empty) &
                      " AND people_Table.email Like '%@%'"

            End If

            ' The cutoff is sent as a date-only yyyy-MM-dd string, so a donation made on the
            ' cutoff day itself passes the >= test.
            sql = sql & " AND donations_Table.donationDate >= " & sqlStr(d_lookBackYears.ToString("yyyy-MM-dd"))

            ds = DataAccess.ExecuteDataSet(sql, dtPeople, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.GetPeoplesByEntityType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    Public Function getAddedToDatabase(dtAddedToDatabase As String, s_personID As Integer, m_lookBackYears As Date) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Returns a row only when this person's dateEntered falls on or after m_lookBackYears.
            ' An empty table means the person was added earlier or the ID does not exist.
            sql = "SELECT ID FROM people_Table WHERE ID = " & s_personID & " AND dateEntered >= " & sqlStr(m_lookBackYears.ToString("yyyy-MM-dd"))

            ds = DataAccess.ExecuteDataSet(sql, dtAddedToDatabase, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.getAddedToDatabase: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function getAdoptedAnAnimal(dtAdoptedAnAnimal As String, s_personID As Integer, m_lookBackYears As Date) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Only milestones whose milestoneType is exactly Adoption count. One row comes back
            ' per qualifying adoption, so the result may hold more than one row for the same
            ' person.
            sql = "SELECT personID FROM animalMilestones_Table WHERE personID = " & s_personID & " AND milestoneType = " & sqlStr("Adoption") & " AND milestoneDate >= " & sqlStr(m_lookBackYears.ToString("yyyy-MM-dd"))
            ds = DataAccess.ExecuteDataSet(sql, dtAdoptedAnAnimal, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.getAdoptedAnAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

    Public Function getMadeADonation(dtMadeADonation As String, s_personID As Integer, m_lookBackYears As Date) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Applies the same donation-date test as GetPCOsForMailListByDonationDate to a single
            ' person, using a cutoff supplied by the caller instead of one derived from
            ' cMailListQuery.madeADonation.
            sql = "SELECT personID FROM donations_Table WHERE personID = " & s_personID & " AND donationDate >= " & sqlStr(m_lookBackYears.ToString("yyyy-MM-dd"))
            ds = DataAccess.ExecuteDataSet(sql, dtMadeADonation, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: peopleDB.getMadeADonation: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        Return ds
    End Function

End Module
