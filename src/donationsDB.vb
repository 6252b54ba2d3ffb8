''' <summary>
''' Builds SQL text for the donations table and hands it to ExecuteDataSet for reads or
''' ExecuteNonQuery for writes. Most queries are scoped to the current rescue through the global
''' g_rescueID; some joins bring in donor details from people_Table or event donations from
''' eventsPersonnel_Table. Every public function follows the same pattern: it builds s_sql inside a
''' Try, runs it, and on any exception writes the message, stack trace and SQL to WriteErrorLog. It
''' then returns Nothing for a DataSet or False for a write, so callers must check the result rather
''' than catch errors.
''' </summary>
Module donationsDB

    ''' <summary>
    ''' Fetches one donation row by its primary key. It matches on ID alone and adds no rescueID
    ''' filter, unlike most reads here.
    ''' </summary>
    Public Function GetDonationRecordById(dtDonation As String, s_recordID As Integer) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' s_recordID is an Integer, so the text after "ID = " is always digits, with a leading
            ' minus sign for negative values.
            s_sql = "SELECT * FROM donations_Table WHERE ID = " & s_recordID
            ds = ExecuteDataSet(s_sql, dtDonation, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetDonationRecordById: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        ' ds is still Nothing when ExecuteDataSet threw, so callers see Nothing rather than an
        ' exception.
        Return ds

    End Function

    ''' <summary>
    ''' Returns every donation row in ID order, across all rescues, since no rescueID condition is
    ''' added.
    ''' </summary>
    Public Function GetDonationRecord(dtDonations As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            s_sql = "SELECT * FROM donations_Table ORDER BY ID"
            ds = ExecuteDataSet(s_sql, dtDonations, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetDonationRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Despite the parameter list, the rescue is not passed in: it is read from the global
    ''' g_rescueID, so the result follows whatever rescue is current when this runs.
    ''' </summary>
    Public Function GetDonationsByRescueId(dtDonationRecs As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            s_sql = "SELECT * FROM donations_Table WHERE rescueID = " & g_rescueID
            ds = ExecuteDataSet(s_sql, dtDonationRecs, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetDonationsByRescueId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Inserts one donation for the current rescue and returns False if the insert threw or
    ''' ExecuteNonQuery reported False. rescueID comes from g_rescueID, not from the donation
    ''' object, while rescueAcronym comes from the object, so the two can disagree if the caller
    ''' does not keep them in step.
    ''' </summary>
    Public Function AddNewDonation(donation As cDonations) As Boolean
        ' The three Boolean flags become 0 or 1 so they can be written as numeric literals; for
        ' example electronic = True gives 1 and inKind = False gives 0. IIf returns Object, and
        ' the Dim converts it back to Integer.
        Dim electronic As Integer = IIf(donation.electronic.Equals(True), 1, 0)
        Dim inKind As Integer = IIf(donation.inKind.Equals(True), 1, 0)
        Dim thankYou As Integer = IIf(donation.thankYou.Equals(True), 1, 0)

        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False
        Try

            ' Text and date values go through sqlStr, while personID, amount and the three flags
            ' are concatenated as they stand. dateEntered keeps its time of day, but donationDate
            ' and thankYouDate are cut to yyyy-MM-dd, so the date-range reports below compare
            ' whole days.
            s_sql = "INSERT INTO donations_Table(rescueID, rescueAcronym, dateEntered, enteredBy, personID, " &
                    "donationDate, amount, thankYou, electronic, inKind, thankYouDate, notes) VALUES (" & g_rescueID & " , " &
                    sqlStr(donation.rescueAcronym) & " , " & sqlStr(donation.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                    sqlStr(donation.enteredBy) & " , " & donation.personID & " , " &
                    sqlStr(donation.donationDate.ToString("yyyy-MM-dd")) & " , " & donation.amount & " , " & thankYou & " , " & electronic & " , " & inKind & " , " &
                    sqlStr(donation.thankYouDate.ToString("yyyy-MM-dd")) & " , " & sqlStr(donation.notes) & ")"
            ' thankYou is inserted from the object, so a donation saved with thankYou True never
            ' appears in GetRegularDonationPendingThankYous.
            b_ret = ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.AddNewDonation: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Rewrites only donationDate, amount, electronic, inKind and notes for one row by ID.
    ''' personID, rescueID, thankYou and the entry fields are left as they were; use
    ''' TransferDonations or GetUpdateDonationThankYous to change those.
    ''' </summary>
    Public Function UpdateDonation(donation As cDonations, s_recordID As Integer) As Boolean

        ' Called before any value is turned into text, so whatever format it sets is in force when
        ' amount is joined into the statement by the & operator.
        cultureSpecificDateFormat("USA")
        Dim electronic As Integer = IIf(donation.electronic.Equals(True), 1, 0)
        Dim inKind As Integer = IIf(donation.inKind.Equals(True), 1, 0)

        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False
        Try

            ' The WHERE uses the bracketed [ID] form, which names the same key column that the
            ' other statements here write as bare ID.
            s_sql = "UPDATE donations_Table SET donationDate = " & sqlStr(donation.donationDate.ToString("yyyy-MM-dd")) & " ,  amount = " & donation.amount & " ,  " &
                    "electronic = " & electronic & " ,  inKind = " & inKind & " ,  notes = " & sqlStr(donation.notes) & " WHERE [ID] = " & s_recordID

            b_ret = ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.UpdateDonation: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Sets one named column of one donation to a caller-supplied value and returns False on any
    ''' failure.
    ''' </summary>
    Public Function UpdateDonationByDonationId(s_fieldName As String, s_fieldValue As String, s_donationId As Long) As Boolean

        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False
        Try

            ' The value is always written as a quoted string literal, whatever the column's type.
            ' Rows are matched on ID, which result sets alias as donationID.
            s_sql = "UPDATE donations_Table SET " & QuoteIdentifier(s_fieldName) & " = " & sqlStr(s_fieldValue) & " WHERE ID = " & s_donationId
            ' A null s_fieldName makes QuoteIdentifier throw ArgumentNullException before
            ' ExecuteNonQuery runs. The Catch below logs it and the call returns False.
            b_ret = ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.UpdateDonationByDonationId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Turns a column name into a double-quoted identifier. It removes surrounding whitespace and
    ''' one pair of enclosing square brackets, then doubles any embedded double quotes.
    ''' </summary>
    Private Function QuoteIdentifier(s_name As String) As String
        ' Null is rejected outright; an empty or all-blank name passes through and yields an empty
        ' quoted identifier.
        If s_name Is Nothing Then
            Throw New ArgumentNullException(NameOf(s_name))
        End If
        Dim s_trimmed As String = s_name.Trim()
        ' The length check keeps a lone "[" from being stripped: "[" stays as it is and becomes
        ' "[" wrapped in quotes. "[]" is stripped to an empty name, giving two adjacent double
        ' quotes.
        If s_trimmed.Length >= 2 AndAlso s_trimmed.StartsWith("[") AndAlso s_trimmed.EndsWith("]") Then
            s_trimmed = s_trimmed.Substring(1, s_trimmed.Length - 2)
        End If
        ' Doubling the quote character keeps it inside the identifier. For example, " [amount] "
        ' trims to "[amount]", strips to amount, and returns amount wrapped in double quotes.
        Return """" & s_trimmed.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Reassigns every donation held by person s_peopleId to the person in personId, whose ID is
    ''' the target. No rescueID condition is applied, so rows under any rescue move. If the two IDs
    ''' are equal, the statement rewrites the rows with the value they already have.
    ''' </summary>
    Public Function TransferDonations(personId As cPeople, s_peopleId As Integer) As Boolean

        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False
        Try

            s_sql = "UPDATE donations_Table SET personID = " & personId.ID & " WHERE personID = " & s_peopleId
            b_ret = ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.TransferDonations: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Removes one donation row by ID. Rows in eventsPersonnel_Table are never touched here.
    ''' </summary>
    Public Function DeleteDonation(s_recordID As Integer) As Boolean

        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False
        Try

            s_sql = "DELETE from donations_Table WHERE ID = " & s_recordID
            b_ret = ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.DeleteDonation: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Returns all columns of one person's donations for the current rescue, oldest first. ID
    ''' breaks ties between donations made on the same date.
    ''' </summary>
    Public Function GetDonationRecords(dtDonationRecords As String, s_peopleId As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' CLng converts the text ID and rounds fractions, so "12.6" becomes 13. Text that is
            ' not numeric throws before s_sql is assigned, so the error log then shows an empty
            ' SQL string and the function returns Nothing.
            s_sql = "SELECT * FROM donations_Table WHERE personID = " & CLng(s_peopleId) & " AND rescueID = " & g_rescueID &
                    " ORDER BY donationDate, ID"
            ds = ExecuteDataSet(s_sql, dtDonationRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetDonationRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Ranks donors by their total given between two dates, both bounds included. The rescue filter
    ''' is on people_Table.rescueID, not on the donation's own rescueID.
    ''' </summary>
    Public Function GetTopDonorsByAmount(dtRecords As String, s_beginDate As DateTime, s_endDate As DateTime) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Every non-aggregated column in the SELECT is repeated in GROUP BY, as SQL requires.
            ' Adding a people_Table column to the output means adding it to both lists. A person
            ' with donations of 10, 20 and 5 in range gets one row with amount 35.
            s_sql = "SELECT people_Table.ID As personID, " &
                    "people_Table.lastName, people_Table.firstName, " &
                    "Sum(donations_Table.amount) As amount, " &
                    "people_Table.email, people_Table.mailList, " &
                    "people_Table.notes FROM people_Table INNER JOIN " &
                    "donations_Table ON people_Table.ID = donations_Table.personID " &
                    "WHERE donations_Table.donationDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND " &
                    "donations_Table.donationDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " AND people_Table.rescueID = " & g_rescueID & " " &
                    "GROUP BY people_Table.ID, people_Table.lastName, people_Table.firstName, " &
                    "people_Table.email, people_Table.mailList, " &
                    "people_Table.notes ORDER BY Sum(donations_Table.amount) DESC"
            ds = ExecuteDataSet(s_sql, dtRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetTopDonorsByAmount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Ranks donors by how many donations fall in the date range. Apart from the aggregate, the SQL
    ''' matches GetTopDonorsByAmount.
    ''' </summary>
    Public Function GetTopDonorsByCount(dtRecords As String, s_beginDate As DateTime, s_endDate As DateTime) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' The count is aliased as amount, so callers can read both rankings through the same
            ' column name. For donations of 10, 20 and 5, this query gives 3 where the amount
            ' query gives 35.
            s_sql = "SELECT people_Table.ID As personID, " &
                    "people_Table.lastName, people_Table.firstName, " &
                    "Count(donations_Table.amount) As amount, " &
                    "people_Table.email, people_Table.mailList, " &
                    "people_Table.notes FROM people_Table INNER JOIN " &
                    "donations_Table ON people_Table.ID = donations_Table.personID " &
                    "WHERE donations_Table.donationDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND " &
                    "donations_Table.donationDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " AND people_Table.rescueID = " & g_rescueID & " " &
                    "GROUP BY people_Table.ID, people_Table.lastName, people_Table.firstName, " &
                    "people_Table.email, people_Table.mailList, " &
                    "people_Table.notes ORDER BY Count(donations_Table.amount) DESC"
            ds = ExecuteDataSet(s_sql, dtRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetTopDonorsByCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Lists donations in a date range with their donor names, sorted by last then first name. The
    ''' three flags choose which rows are included.
    ''' </summary>
    Public Function GetRecordsForDonationsQuery(dtRecords As String, s_beginDate As DateTime, s_endDate As DateTime, b_all As Boolean, b_electronic As Boolean, b_inKind As Boolean) As DataSet

        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' The flags are tested in order, so b_all wins over the others and b_electronic wins
            ' over b_inKind. For example, False, True, True returns electronic donations only. The
            ' result columns are named donationID and personID, unlike the search queries, which
            ' return ID.
            If b_all Then
                s_sql = "SELECT donations_Table.ID As donationID, people_Table.ID As personID, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.amount, " &
                        "donations_Table.notes FROM people_Table INNER JOIN " &
                        "donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.donationDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND " &
                        "donations_Table.donationDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " AND people_Table.rescueID = " & g_rescueID & " " &
                        "ORDER BY people_Table.lastName, people_Table.firstName;"
            ElseIf b_electronic Then
                s_sql = "SELECT donations_Table.ID As donationID, people_Table.ID As personID, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.amount, " &
                        "donations_Table.notes FROM people_Table INNER JOIN " &
                        "donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.donationDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND " &
                        "donations_Table.donationDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " AND " &
                        "people_Table.rescueID = " & g_rescueID & " AND donations_Table.electronic = '" & 1 & "' " &
                        "ORDER BY people_Table.lastName, people_Table.firstName;"
            ElseIf b_inKind Then
                s_sql = "SELECT donations_Table.ID As donationID, people_Table.ID As personID, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.amount, " &
                        "donations_Table.notes FROM people_Table INNER JOIN " &
                        "donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.donationDate >= " & sqlStr(s_beginDate.ToString("yyyy-MM-dd")) & " AND " &
                        "donations_Table.donationDate <= " & sqlStr(s_endDate.ToString("yyyy-MM-dd")) & " AND people_Table.rescueID = " & g_rescueID & " " &
                        "AND donations_Table.inKind = '" & 1 & "' " &
                        "ORDER BY people_Table.lastName, people_Table.firstName;"
            End If
            ' All three branches produce the same columns, so the caller can read the DataSet the
            ' same way whichever flag was chosen.
            ds = ExecuteDataSet(s_sql, dtRecords, "")
            ' Sets the date format for the current rescue's acronym after the query has run under
            ' the "USA" setting made at the top.
            cultureSpecificDateFormat(g_rescueAcronym)

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetRecordsForDonationsQuery: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Returns every donation for the current rescue joined to its donor, with no date or flag
    ''' filter. The rescue filter is on donations_Table.rescueID here, unlike the report queries
    ''' above.
    ''' </summary>
    Public Function GetRecordsForDonationsSearch(dtRecords As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' The donation key keeps the name ID while the person key is renamed personID, so both
            ' can sit in one row without a name clash.
            s_sql = "SELECT donations_Table.ID, people_Table.ID AS personID, donations_Table.donationDate,  " &
                    "people_Table.lastName, people_Table.firstName, donations_Table.electronic, donations_Table.inKind, " &
                    "donations_Table.amount, donations_Table.notes FROM people_Table INNER JOIN " &
                    "donations_Table ON people_Table.ID = donations_Table.personID " &
                    "WHERE donations_Table.rescueID = " & g_rescueID
            ds = ExecuteDataSet(s_sql, dtRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetRecordsForDonationsSearch: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Same columns and join as GetRecordsForDonationsSearch; it either keeps only electronic
    ''' donations or returns them all.
    ''' </summary>
    Public Function GetRecordsForDonationsAsElectronicCheckBox(dtRecords As String, choice As String)

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Only the exact text "NOT_ALL" applies the filter. Any other value, including
            ' Nothing, takes the Else branch and returns the unfiltered list.
            If choice = "NOT_ALL" Then
                ' people_Table.ID is named personID, the column the search grid reads.
                s_sql = "SELECT donations_Table.ID, people_Table.ID AS personID, donations_Table.donationDate, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.electronic, " &
                        "donations_Table.inKind, donations_Table.amount, " &
                        "donations_Table.notes FROM people_Table INNER JOIN " &
                        "donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.rescueID = " & g_rescueID & " " &
                        "AND donations_Table.electronic = 1 "
            Else
                ' Identical to GetRecordsForDonationsSearch, so clearing the checkbox gives the
                ' same rows as the plain search.
                s_sql = "SELECT donations_Table.ID, people_Table.ID AS personID, donations_Table.donationDate, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.electronic, " &
                        "donations_Table.inKind, donations_Table.amount, " &
                        "donations_Table.notes FROM people_Table INNER JOIN " &
                        "donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.rescueID = " & g_rescueID
            End If
            ds = ExecuteDataSet(s_sql, dtRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetRecordsForDonationsAsElectronicCheckBox: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Counterpart of the electronic checkbox query: it applies the inKind filter on "NOT_ALL" and
    ''' otherwise returns all donations for the rescue, with the same column list.
    ''' </summary>
    Public Function GetRecordsForDonationsAsInKindCheckBox(dtRecords As String, choice As String)

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            If choice = "NOT_ALL" Then
                s_sql = "SELECT donations_Table.ID, people_Table.ID AS personID, donations_Table.donationDate, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.electronic, " &
                        "donations_Table.inKind, donations_Table.amount, donations_Table.notes " &
                        "FROM people_Table " &
                        "INNER JOIN donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.rescueID = " & g_rescueID & " " &
                        "AND donations_Table.inKind = '" & 1 & "'"
            Else
                s_sql = "SELECT donations_Table.ID, people_Table.ID AS personID, donations_Table.donationDate, " &
                        "people_Table.lastName, people_Table.firstName, donations_Table.electronic, " &
                        "donations_Table.inKind, donations_Table.amount, donations_Table.notes " &
                        "FROM people_Table " &
                        "INNER JOIN donations_Table ON people_Table.ID = donations_Table.personID " &
                        "WHERE donations_Table.rescueID = " & g_rescueID & ""
            End If
            ds = ExecuteDataSet(s_sql, dtRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetRecordsForDonationsAsInKindCheckBox: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Lists donations from donations_Table not yet thanked (thankYou = 0), with the donor's postal
    ''' and email details, for the current rescue as matched on people_Table.rescueID.
    ''' </summary>
    Public Function GetRegularDonationPendingThankYous(dtRegularDonationPendingThankYous As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Each row's ID is the donation key that GetUpdateDonationThankYous expects with the
            ' "Regular Donation" type once a thank-you has been sent.
            s_sql = "SELECT donations_Table.ID, donations_Table.personID, " &
                    "donations_Table.donationDate, donations_Table.amount, " &
                    "people_Table.firstName, people_Table.lastName, " &
                    "people_Table.street, people_Table.city, " &
                    "people_Table.state, people_Table.zip, " &
                    "people_Table.mailList, people_Table.email, " &
                    "donations_Table.notes, donations_Table.electronic, donations_Table.inKind " &
                    "FROM people_Table INNER JOIN donations_Table ON people_Table.ID = " &
                    "donations_Table.personID " &
                    "WHERE donations_Table.thankYou = 0 " & " AND people_Table.rescueID = " & g_rescueID
            ds = ExecuteDataSet(s_sql, dtRegularDonationPendingThankYous, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetRegularDonationPendingThankYous: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Lists unthanked event gifts from eventsPersonnel_Table, keeping only rows whose role is
    ''' Donor. It returns eventID and donationType in place of the inKind column of the regular
    ''' list.
    ''' </summary>
    Public Function GetEventDonationPendingThankYous(dtEventDonationPendingThankYous As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Each row's ID is the eventsPersonnel_Table key that GetUpdateDonationThankYous
            ' expects with the "Event Donation" type.
            s_sql = "SELECT eventsPersonnel_Table.ID, eventsPersonnel_Table.personID, " &
                    "eventsPersonnel_Table.donationDate, eventsPersonnel_Table.eventID, " &
                    "eventsPersonnel_Table.donationType, eventsPersonnel_Table.amount, " &
                    "people_Table.firstName, people_Table.lastName, " &
                    "people_Table.street, people_Table.city, " &
                    "people_Table.state, people_Table.zip, " &
                    "people_Table.mailList, people_Table.email, " &
                    "eventsPersonnel_Table.notes, eventsPersonnel_Table.electronic FROM people_Table " &
                    "INNER JOIN eventsPersonnel_Table ON people_Table.ID = eventsPersonnel_Table.personID " &
                    "WHERE eventsPersonnel_Table.thankYou = 0  " &
                    "AND eventsPersonnel_Table.role = " & sqlStr("Donor") & " AND people_Table.rescueID = " & g_rescueID
            ds = ExecuteDataSet(s_sql, dtEventDonationPendingThankYous, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetEventDonationPendingThankYous: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Despite its name, this writes: it marks one donation as thanked and stamps thankYouDate. The
    ''' type string picks the table, and s_recordId is that table's ID.
    ''' </summary>
    Public Function GetUpdateDonationThankYous(s_donationType As String, s_thankYouDate As DateTime, s_recordId As Integer) As Boolean

        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim b_ret As Boolean = False


        Try

            ' Only the two exact strings below run a statement. Any other value leaves s_sql
            ' empty, sends nothing to the database and returns False.
            Select Case s_donationType

                Case "Regular Donation"
                    ' The thankYou = 0 condition leaves a row that was already thanked unchanged,
                    ' so its first thankYouDate is kept if this is called twice for the same
                    ' record.
                    s_sql = "UPDATE donations_Table SET thankYou = 1  , " &
                            " thankYouDate = " & sqlStr(s_thankYouDate.ToString("yyyy-MM-dd")) & " " &
                            "WHERE thankYou = 0 " & " AND ID = " & s_recordId

                    b_ret = ExecuteNonQuery(s_sql, "")
                Case "Event Donation"
                    s_sql = "UPDATE eventsPersonnel_Table SET thankYou = 1  , " &
                            " thankYouDate = " & sqlStr(s_thankYouDate.ToString("yyyy-MM-dd")) & " " &
                            "WHERE thankYou = 0 " & " AND ID = " & s_recordId

                    b_ret = ExecuteNonQuery(s_sql, "")

            End Select

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetUpdateDonationThankYous: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return b_ret

    End Function

    ''' <summary>
    ''' Returns only the amount column of a person's past gifts, from either regular or event
    ''' donations depending on Type.
    ''' </summary>
    Public Function GetPastDonations(ByRef dtEventDonations As String, s_personID As Integer, Type As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' "Not Applicable" reads donations_Table and "Donor" reads event gifts with the Donor
            ' role. Neither adds a rescueID filter, and any other Type returns Nothing without
            ' querying.
            Select Case Type

                Case "Not Applicable"
                    s_sql = "SELECT amount FROM donations_Table " &
                            "WHERE personID = " & s_personID

                    ds = ExecuteDataSet(s_sql, dtEventDonations, "")
                Case "Donor"
                    s_sql = "SELECT amount FROM eventsPersonnel_Table " &
                            "WHERE personID = " & s_personID &
                            " AND role = " & sqlStr("Donor")

                    ds = ExecuteDataSet(s_sql, dtEventDonations, "")

            End Select

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetPastDonations: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Same rows and order as GetDonationRecords, but limited to ID, donationDate, amount and
    ''' notes. CLng behaves as described there, so text that is not numeric makes this return
    ''' Nothing.
    ''' </summary>
    Public Function GetDonationRecordByPersonID(dtDonationRecords As String, s_peopleId As String) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            s_sql = "SELECT ID, donationDate, amount, notes " &
                    "FROM donations_Table " &
                    "WHERE personID = " & CLng(s_peopleId) & " AND rescueID = " & g_rescueID &
                    " ORDER BY donationDate, ID"
            ds = ExecuteDataSet(s_sql, dtDonationRecords, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: donationsDB.GetDonationRecordByPersonID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds

    End Function

End Module
