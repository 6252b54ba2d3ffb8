Imports System.Data.SQLite

Module voucherDB

    ''' <summary>
    ''' Adds one voucher row for the current rescue and reports success as a Boolean. Any exception
    ''' while building or running the statement is written to the error log instead of being thrown,
    ''' so the caller sees only False.
    ''' </summary>
    Public Function InsertVoucher(ByVal voucher As cVoucher) As Boolean
        Dim insertSuccessful As Boolean = False

        ' The Boolean flags are stored as integers, 1 for True and 0 for False. The report queries
        ' below rely on this when they filter on NCT.approved = 1 and NCT.used = 0 or 1.
        Dim fApproved As Integer = CInt(IIf(voucher.approved.Equals(True), 1, 0))
        Dim fIsUsed As Integer = CInt(IIf(voucher.used.Equals(True), 1, 0))

        Dim sqlText As String = String.Empty

        Try
            ' Columns and values are matched by position, 21 of each, so adding or moving a column
            ' means changing both lists in the same place. rescueID comes from the global
            ' g_rescueID rather than from the voucher. dateEntered keeps the time of day, while
            ' the other dates keep only yyyy-MM-dd. Because these text dates sort the same way as
            ' the dates themselves, the sentDate range and ORDER BY clauses below compare them as
            ' plain strings.
            sqlText = "INSERT INTO spayNeuterVouchers_Table(" &
                "rescueID, " &
                "rescueAcronym, " &
                "dateEntered, " &
                "enteredBy, " &
                "personID, " &
                "appReceivedDate, " &
                "petsName, " &
                "animal, " &
                "gender, " &
                "feeReceived, " &
                "approved, " &
                "voucherNumber, " &
                "amount, " &
                "status, " &
                "sentDate, " &
                "used, " &
                "clinic, " &
                "amountPaid, " &
                "checkNumber, " &
                "datePaid, " &
                "notes)" &
                "VALUES(" & g_rescueID & " , " &
                sqlStr(voucher.rescueAcronym) & " , " &
                sqlStr(voucher.DateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                sqlStr(voucher.enteredBy) & " , " &
                voucher.personID & " , " &
                sqlStr(voucher.appReceivedDate.ToString("yyyy-MM-dd")) & " , " &
                sqlStr(voucher.petsName) & " , " &
                sqlStr(voucher.animal) & " , " &
                sqlStr(voucher.gender) & " , " &
                voucher.feeReceived & " , " &
                fApproved & " , " &
                sqlStr(voucher.voucherNumber) & " , " &
                voucher.amount & " , " &
                sqlStr(voucher.status) & " , " &
                sqlStr(voucher.sentDate.ToString("yyyy-MM-dd")) & " , " &
                fIsUsed & " , " &
                sqlStr(voucher.clinic) & " , " &
                sqlStr(CStr(voucher.amountPaid)) & " , " &
                sqlStr(voucher.checkNumber) & " , " &
                sqlStr(voucher.datePaid.ToString("yyyy-MM-dd")) & " , " &
                sqlStr(voucher.notes) & ")"


            ' The Boolean from ExecuteNonQuery is returned unchanged. The empty second argument is
            ' passed the same way by every statement in this module.
            insertSuccessful = ExecuteNonQuery(sqlText, "")

        Catch ex As Exception
            ' The log entry holds the exception message, the stack trace, the SQL text built so
            ' far and the connection string. If the failure happens before sqlText is assigned,
            ' the SQL part is empty.
            WriteErrorLog("Error occurred: voucherDB.InsertVoucher: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                g_connShelterConnectionString)

        End Try

        ' Stays False unless ExecuteNonQuery ran and returned True.
        Return insertSuccessful

    End Function

    ''' <summary>
    ''' Records how a voucher was redeemed: the payment amount, check number, date paid, clinic,
    ''' used flag, status and notes. The row is chosen by the global g_recordID, not by anything in
    ''' the voucher, so the caller must set g_recordID to the target ID first. Status is written
    ''' from voucher.status as given, not forced to a fixed value.
    ''' </summary>
    Public Function CloseUsedVoucherRecord(ByVal voucher As cVoucher) As Boolean
        ' Runs before any value is turned into text, so whatever it sets is in effect while the
        ' statement is built.
        CultureSpecificDateFormat("USA")
        Dim fIsUsed As Integer = CInt(IIf(voucher.used.Equals(True), 1, 0))
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            ' amountPaid is spliced in as a bare number here. InsertVoucher sends the same field
            ' through sqlStr(CStr(...)).
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                "amountPaid = " & voucher.amountPaid & " , " &
                " used = " & fIsUsed & " , " &
                " checkNumber = " & sqlStr(voucher.checkNumber) & " , " &
                " datePaid = " & sqlStr(voucher.datePaid.ToString("yyyy-MM-dd")) & " , " &
                " status = " & sqlStr(voucher.status) & " , " &
                " clinic = " & sqlStr(voucher.clinic) & " , " &
                " notes = " & sqlStr(voucher.notes) &
                " WHERE ID = " & g_recordID

            updateSuccessful = ExecuteNonQuery(sqlText, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.CloseUsedVoucherRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function

    ''' <summary>
    ''' Closes a voucher that was never redeemed. It sets status to Closed, clears the used flag and
    ''' replaces the notes. The payment columns are left as they are. Like the other close and
    ''' reopen methods, it targets the row in the global g_recordID.
    ''' </summary>
    Public Function CloseUnusedVoucherRecord(ByVal voucher As cVoucher) As Boolean
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            ' Only status, used and notes change, so any clinic, check or payment values already
            ' in the row survive the close.
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                "status = " & sqlStr("Closed") & " , " &
                " used = 0  , " &
                " notes = " & sqlStr(voucher.notes) &
                " WHERE ID = " & g_recordID

            updateSuccessful = ExecuteNonQuery(sqlText, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.CloseUnusedVoucherRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function

    ''' <summary>
    ''' Updates the application-side fields of a voucher that is still open: person, dates, pet
    ''' details, fee, approval, voucher number, amount and notes. Unlike the close and reopen
    ''' methods, the row comes from the s_recordId argument instead of g_recordID. Status, used and
    ''' the payment columns are not touched.
    ''' </summary>
    Public Function ModifyOpenVoucherRecord(ByVal voucher As cVoucher, ByVal s_recordId As Long) As Boolean
        CultureSpecificDateFormat("USA")
        ' Approval is stored as 1 or 0, matching InsertVoucher, so the report filters on approved
        ' = 1 still find the row after an edit.
        Dim fApproved As Integer = CInt(IIf(voucher.approved.Equals(True), 1, 0))
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                "personID = " & voucher.personID & " , " &
                " appReceivedDate = " & sqlStr(voucher.appReceivedDate.ToString("yyyy-MM-dd")) & " , " &
                " petsName = " & sqlStr(voucher.petsName) & " , " &
                " animal = " & sqlStr(voucher.animal) & " , " &
                " gender = " & sqlStr(voucher.gender) & " , " &
                " feeReceived = " & voucher.feeReceived & " , " &
                " approved = " & fApproved & " , " &
                " voucherNumber = " & sqlStr(voucher.voucherNumber) & " , " &
                " amount = " & voucher.amount & " , " &
                " sentDate = " & sqlStr(voucher.sentDate.ToString("yyyy-MM-dd")) & " , " &
                " notes = " & sqlStr(voucher.notes) &
                " WHERE ID = " & s_recordId

            updateSuccessful = ExecuteNonQuery(sqlText, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.ModifyOpenVoucherRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function

    ''' <summary>
    ''' Edits the redemption fields of a closed voucher (clinic, amount paid, check, date paid, used
    ''' flag and notes) in the row named by g_recordID. Status is not written, so the voucher stays
    ''' closed.
    ''' </summary>
    Public Function ModifyClosedVoucherRecord(ByVal voucher As cVoucher) As Boolean
        CultureSpecificDateFormat("USA")
        Dim fIsUsed As Integer = CInt(IIf(voucher.used.Equals(True), 1, 0))
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                " clinic = " & sqlStr(voucher.clinic) & " , " &
                " amountPaid = " & voucher.amountPaid & " , " &
                " checkNumber = " & sqlStr(voucher.checkNumber) & " , " &
                " datePaid = " & sqlStr(voucher.datePaid.ToString("yyyy-MM-dd")) & " , " &
                " used = " & fIsUsed & " , " &
                " notes = " & sqlStr(voucher.notes) &
                " WHERE ID = " & g_recordID

            updateSuccessful = ExecuteNonQuery(sqlText, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.ModifyClosedVoucherRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function

    ''' <summary>
    ''' Returns the voucher in g_recordID to the Open state and clears every redemption field. Notes
    ''' and the application-side fields are kept.
    ''' </summary>
    Public Function ReopenVoucher() As Boolean
        CultureSpecificDateFormat("USA")
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            ' Cleared values are written as placeholders rather than NULL: an empty check number
            ' and clinic, amount 0, used 0, and a datePaid of 1900-01-01. Code that reads datePaid
            ' has to treat that date as meaning no payment.
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                    "status = " & sqlStr("Open") & " , " &
                    " checkNumber = " & sqlStr(String.Empty) & " , " &
                    " datePaid = " & sqlStr("1900-01-01") & " , " &
                    " amountPaid = " & 0 & " , " &
                    " used = 0  , " &
                    " clinic = " & sqlStr(String.Empty) &
                    " WHERE ID = " & g_recordID

            updateSuccessful = ExecuteNonQuery(sqlText, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.ReopenVoucher: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                      g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function
    ''' <summary>
    ''' Removes the single row whose ID equals s_recordId and returns the ExecuteNonQuery result.
    ''' The row is not checked for existence first.
    ''' </summary>
    Public Function deleteVoucher(ByVal s_recordId As Long) As Boolean
        Dim sqlText As String = String.Empty
        Dim deleteSuccessful As Boolean = False

        Try
            sqlText = "DELETE from spayNeuterVouchers_Table " &
                            "WHERE ID = " & s_recordId

            deleteSuccessful = ExecuteNonQuery(sqlText, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.deleteVoucher: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                    g_connShelterConnectionString)

        End Try

        Return deleteSuccessful

    End Function

    ''' <summary>
    ''' Moves every voucher from one person to another in a single statement. This is used when
    ''' person records are combined or reassigned.
    ''' </summary>
    Public Function transferSpayNeuterVouchers(ByVal personTransferredTo As cPeople, ByVal s_peopleId As Integer) As Boolean
        Dim sqlText As String = String.Empty
        Dim updateSuccessful As Boolean = False

        Try
            ' For example, with s_peopleId 12 and personTransferredTo.ID 40, all rows with
            ' personID 12 become personID 40. The statement still runs when no row matches.
            sqlText = "UPDATE spayNeuterVouchers_Table SET " &
                "personID = " & personTransferredTo.ID &
                " WHERE personID = " & s_peopleId

            updateSuccessful = ExecuteNonQuery(sqlText, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.transferSpayNeuterVouchers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                            g_connShelterConnectionString)

        End Try

        Return updateSuccessful

    End Function

    ''' <summary>
    ''' Lists the vouchers whose enteredBy equals _userId, highest ID first. There is no rescueID
    ''' filter, so the rows are not limited to the current rescue. dtVouchers is only passed through
    ''' to ExecuteDataSet.
    ''' </summary>
    Public Function GetVouchersByEnteredBy(ByVal dtVouchers As String, _userId As String) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT * FROM spayNeuterVouchers_Table WHERE enteredBy = " & sqlStr(_userId) & " ORDER BY ID DESC"

            ds = ExecuteDataSet(sqlText, dtVouchers, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVouchersByEnteredBy: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                    g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' The parameter named g_recordID hides the global of the same name inside this method, so the
    ''' row fetched is the one passed in, not the global value.
    ''' </summary>
    Public Function GetVoucherByVoucherId(ByVal dtVoucher As String, ByVal g_recordID As Long) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT * FROM spayNeuterVouchers_Table WHERE ID = " & g_recordID

            ds = ExecuteDataSet(sqlText, dtVoucher, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVoucherByVoucherId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Fetches one person's vouchers whose sentDate is strictly later than s_oneYearAgo.
    ''' </summary>
    Public Function GetVoucherBySentDatePersonId(ByVal dtCertsInPastYear As String, ByVal s_oneYearAgo As Date, ByVal _personId As Integer) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' The comparison is >, not >=. For example, with s_oneYearAgo of 2020-03-05, a voucher
            ' sent on 2020-03-05 is left out and one sent on 2020-03-06 is included. Both sides
            ' are yyyy-MM-dd text.
            sqlText = "SELECT * FROM spayNeuterVouchers_Table WHERE sentDate > " & sqlStr(s_oneYearAgo.ToString("yyyy-MM-dd")) & " AND personID = " & _personId

            ds = ExecuteDataSet(sqlText, dtCertsInPastYear, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVoucherBySentDatePersonId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                    g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Builds the report query for all approved vouchers of the current rescue, any animal, any
    ''' gender and any status. Only the SQL text is returned and nothing is executed;
    ''' GetQueryRecords runs it.
    ''' </summary>
    Public Function GetQueryBoth(ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim sqlText As String = String.Empty

        Try
            ' Both ends of the sentDate range are inclusive because the bounds use >= and <=. This
            ' is the only builder that orders by the raw lastName. Under SQLite's default binary
            ' collation, capitalised names therefore sort ahead of lower-case ones, where every
            ' other query here sorts on lower().
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY PT.lastName"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryBoth: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
            g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' The used or unused variant of the all-animals, all-genders report. It restricts to approved,
    ''' Closed vouchers of the current rescue with the chosen used flag.
    ''' </summary>
    Public Function GetQueryBoth(ByVal _voucherCategory As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        ' The category is compared, case-sensitively, with CStr(True), which is "True". So "True"
        ' gives used = 1, and "False" or any other text gives used = 0. This line sits outside the
        ' Try, so an exception here reaches the caller instead of the log.
        Dim fIsUsed As Integer = CInt(IIf(_voucherCategory.Equals(CStr(True)), 1, 0))
        Dim sqlText As String = String.Empty

        Try
            ' Requiring status Closed means open vouchers never appear in the used or unused
            ' reports, whatever their used column holds.
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.status = " & sqlStr("Closed") & " AND NCT.used = " & fIsUsed & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryBoth: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Like the first GetQueryBoth, but limited to the exact text in _gender.
    ''' </summary>
    Public Function GetQueryMaleFemale(ByVal _gender As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.gender = " & sqlStr(_gender) & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryMaleFemale: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Gender-filtered variant of the used or unused report. The category maps to the used flag
    ''' exactly as in GetQueryBoth.
    ''' </summary>
    Public Function GetQueryMaleFemale(ByVal _voucherCategory As String, ByVal _gender As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim fIsUsed As Integer = CInt(IIf(_voucherCategory.Equals(CStr(True)), 1, 0))
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.status = " & sqlStr("Closed") & " AND NCT.used = " & fIsUsed & " AND NCT.gender = " & sqlStr(_gender) & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryMaleFemale: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Like the first GetQueryBoth, but limited to the exact text in _animal.
    ''' </summary>
    Public Function GetQueryDogCat(ByVal _animal As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.animal = " & sqlStr(_animal) & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryDogCat: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                            g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Animal-filtered variant of the used or unused report. The argument order is animal first,
    ''' then category, which differs from the GetQueryMaleFemale overload.
    ''' </summary>
    Public Function GetQueryDogCat(ByVal _animal As String, ByVal _voucherCategory As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim fIsUsed As Integer = CInt(IIf(_voucherCategory.Equals(CStr(True)), 1, 0))
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.status = " & sqlStr("Closed") & " AND NCT.animal = " & sqlStr(_animal) & " AND NCT.used = " & fIsUsed & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryDogCat: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Issued-report builder filtered on both animal and gender, with no status or used condition.
    ''' </summary>
    Public Function GetQueryDogCatMaleFemale(ByVal _animal As String, ByVal _gender As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.animal = " & sqlStr(_animal) & " AND NCT.gender = " & sqlStr(_gender) & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryDogCatMaleFemale: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' The narrowest builder: approved, Closed vouchers of one animal, one gender and the chosen
    ''' used flag, sent within the inclusive date range.
    ''' </summary>
    Public Function GetQueryDogCatMaleFemale(ByVal _animal As String, ByVal _gender As String, ByVal _voucherCategory As String, ByVal _beginDate As Date, ByVal _endDate As Date) As String
        Dim fIsUsed As Integer = CInt(IIf(_voucherCategory.Equals(CStr(True)), 1, 0))
        Dim sqlText As String = String.Empty

        Try
            sqlText = "SELECT NCT.ID, NCT.appReceivedDate, NCT.amount, NCT.petsName, PT.phone, NCT.personID, PT.lastName, PT.firstName, PT.street, PT.city, PT.state, PT.zip, NCT.status, NCT.sentDate FROM spayNeuterVouchers_Table AS NCT INNER JOIN people_Table AS PT ON NCT.personID = PT.ID WHERE NCT.approved = 1  AND NCT.rescueID = " & g_rescueID & " AND NCT.animal = " & sqlStr(_animal) & " AND NCT.gender = " & sqlStr(_gender) & " AND NCT.status = " & sqlStr("Closed") & " AND NCT.used = " & fIsUsed & " AND NCT.sentDate >= " & sqlStr(_beginDate.ToString("yyyy-MM-dd")) & " AND NCT.sentDate <= " & sqlStr(_endDate.ToString("yyyy-MM-dd")) & " ORDER BY lower(PT.lastName)"

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryDogCatMaleFemale: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return sqlText

    End Function

    ''' <summary>
    ''' Chooses one of the eight query builders from the three report selections, then runs the
    ''' chosen SQL. Returns the DataSet, or Nothing when no builder matched or an exception was
    ''' logged.
    ''' </summary>
    Public Function GetQueryRecords(ByVal dtVouchers As String, ByVal certAnimal As String, ByVal certGender As String, ByVal voucherCategory As String, ByVal beginDate As Date, ByVal endDate As Date) As DataSet
        CultureSpecificDateFormat("USA")
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' The nested cases pick the builder. For example, certAnimal "Dog", certGender "Both"
            ' and voucherCategory "Issued" lead to GetQueryDogCat("Dog", beginDate, endDate):
            ' every approved dog voucher sent in the range, whatever its status. Values outside
            ' the listed cases leave sqlText empty.
            Select Case certAnimal
                Case "Both"
                    Select Case certGender
                        Case "Both"
                            Select Case voucherCategory
                                Case "Issued"
                                    sqlText = GetQueryBoth(beginDate, endDate)
                                ' voucherCategory is a String here but is compared with the
                                ' Boolean values True and False, so the text "True" or "False"
                                ' reaches the used or unused builders, which turn it into 1 or 0.
                                Case True, False
                                    sqlText = GetQueryBoth(voucherCategory, beginDate, endDate)
                            End Select
                        Case "Male", "Female"
                            Select Case voucherCategory
                                Case "Issued"
                                    sqlText = GetQueryMaleFemale(certGender, beginDate, endDate)
                                Case True, False
                                    sqlText = GetQueryMaleFemale(voucherCategory, certGender, beginDate, endDate)
                            End Select
                    End Select
                Case "Dog", "Cat"
                    Select Case certGender
                        Case "Both"
                            Select Case voucherCategory
                                Case "Issued"
                                    sqlText = GetQueryDogCat(certAnimal, beginDate, endDate)
                                Case True, False
                                    sqlText = GetQueryDogCat(certAnimal, voucherCategory, beginDate, endDate)
                            End Select
                        Case "Male", "Female"
                            Select Case voucherCategory
                                Case "Issued"
                                    sqlText = GetQueryDogCatMaleFemale(certAnimal, certGender, beginDate, endDate)
                                Case True, False
                                    sqlText = GetQueryDogCatMaleFemale(certAnimal, certGender, voucherCategory, beginDate, endDate)
                            End Select
                    End Select
            End Select

            ' When no builder produced text, ds is set to Nothing, so callers must test for
            ' Nothing as well as for an empty result.
            ds = New DataSet()
            If Not String.IsNullOrEmpty(sqlText) Then
                ds = ExecuteDataSet(sqlText, dtVouchers, "")
            Else
                ds = Nothing
            End If


        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetQueryRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                        g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the voucher history shown for one person: ID, sent date, amount, animal, pet name
    ''' and notes, oldest sentDate first. The order comes from the yyyy-MM-dd text form.
    ''' </summary>
    Public Function GetSNVoucherTransactionsForProfile(ByVal dtVouchers As String, ByVal s_peopleID As Integer) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT ID, sentDate, amount, animal, petsName,  notes FROM spayNeuterVouchers_Table WHERE personID = " & s_peopleID & " ORDER BY sentDate"

            ds = ExecuteDataSet(sqlText, dtVouchers, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetSNVoucherTransactionsForProfile: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                    g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Fetches the full row for one voucher ID. This is the same query as GetVoucherByVoucherId but
    ''' takes an Integer ID.
    ''' </summary>
    Public Function GetVoucherByID(ByVal dtVoucher As String, ByVal s_recordID As Integer) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT * FROM spayNeuterVouchers_Table WHERE ID = " & s_recordID

            ds = ExecuteDataSet(sqlText, dtVoucher, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVoucherByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                         g_connShelterConnectionString)


        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the columns used for searching vouchers of the current rescue, joined to the owner's
    ''' name. Because of the INNER JOIN, vouchers whose personID has no matching people_Table row
    ''' are left out.
    ''' </summary>
    Public Function GetVouchersForSearch(ByVal dtVouchersForSearch As String) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT spayNeuterVouchers_Table.ID, " &
                "spayNeuterVouchers_Table.personID, " &
                "spayNeuterVouchers_Table.voucherNumber, " &
                "spayNeuterVouchers_Table.petsName, " &
                "spayNeuterVouchers_Table.animal, " &
                "spayNeuterVouchers_Table.gender, " &
                "people_Table.lastName, " &
                "people_Table.firstName, " &
                "spayNeuterVouchers_Table.clinic, " &
                "spayNeuterVouchers_Table.checkNumber, " &
                "spayNeuterVouchers_Table.notes " &
                "FROM spayNeuterVouchers_Table INNER JOIN people_Table ON spayNeuterVouchers_Table.personID = people_Table.ID " &
                "WHERE spayNeuterVouchers_Table.rescueID = " & g_rescueID & " ORDER BY lower(people_Table.lastName)"

            ds = ExecuteDataSet(sqlText, dtVouchersForSearch, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVouchersForSearch: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                               g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns every voucher of the current rescue with the owner's contact details, sorted
    ''' case-insensitively by last name. Vouchers without a matching person row are dropped by the
    ''' INNER JOIN.
    ''' </summary>
    Public Function GetAllVouchers(ByVal dtVouchers As String) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT spayNeuterVouchers_Table.ID, spayNeuterVouchers_Table.appReceivedDate, spayNeuterVouchers_Table.voucherNumber, spayNeuterVouchers_Table.amount, spayNeuterVouchers_Table.petsName, people_Table.phone, spayNeuterVouchers_Table.personID, people_Table.lastName, people_Table.firstName, people_Table.street, people_Table.city, people_Table.state, people_Table.zip, spayNeuterVouchers_Table.status,spayNeuterVouchers_Table.sentDate FROM spayNeuterVouchers_Table INNER JOIN people_Table ON spayNeuterVouchers_Table.personID = people_Table.ID WHERE spayNeuterVouchers_Table.rescueID = " & g_rescueID & " ORDER BY lower(people_Table.lastName)"

            ds = ExecuteDataSet(sqlText, dtVouchers, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetAllVouchers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Fetches all columns of every voucher for one person across all rescues. SQLite matches
    ''' column names case-insensitively, so personId finds the personID column.
    ''' </summary>
    Public Function GetVoucherRecords(ByVal dtVoucherRecords As String, ByVal s_peopleID As Integer) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT * FROM spayNeuterVouchers_Table WHERE personId = " & s_peopleID

            ds = ExecuteDataSet(sqlText, dtVoucherRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetVoucherRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                g_connShelterConnectionString)

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Same columns and ordering as GetAllVouchers, restricted to rows whose status equals s_status
    ''' exactly, for example "Open" or "Closed".
    ''' </summary>
    Public Function GetOpenOrClosedVouchers(ByVal dtVouchers As String, ByVal s_status As String) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT spayNeuterVouchers_Table.ID, spayNeuterVouchers_Table.appReceivedDate, spayNeuterVouchers_Table.voucherNumber, spayNeuterVouchers_Table.amount, spayNeuterVouchers_Table.petsName, people_Table.phone, spayNeuterVouchers_Table.personID, people_Table.lastName, people_Table.firstName, people_Table.street, people_Table.city, people_Table.state, people_Table.zip, spayNeuterVouchers_Table.status, spayNeuterVouchers_Table.sentDate FROM spayNeuterVouchers_Table INNER JOIN people_Table ON spayNeuterVouchers_Table.personID = people_Table.ID WHERE spayNeuterVouchers_Table.status = " & sqlStr(s_status) & " AND spayNeuterVouchers_Table.rescueID = " & g_rescueID & " ORDER BY lower(people_Table.lastName)"

            ds = ExecuteDataSet(sqlText, dtVouchers, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: voucherDB.GetOpenOrClosedVouchers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                g_connShelterConnectionString)

        End Try
        Return ds

    End Function

    ''' <summary>
    ''' Equivalent to GetOpenOrClosedVouchers with "Open". It returns the same column set and
    ''' last-name order.
    ''' </summary>
    Public Function GetOpenVouchers(ByVal dtOpenVouchers As String) As DataSet
        Dim sqlText As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sqlText = "SELECT spayNeuterVouchers_Table.ID, spayNeuterVouchers_Table.appReceivedDate, spayNeuterVouchers_Table.voucherNumber, spayNeuterVouchers_Table.amount, spayNeuterVouchers_Table.petsName, people_Table.phone, spayNeuterVouchers_Table.personID, people_Table.lastName, people_Table.firstName, people_Table.street, people_Table.city, people_Table.state, people_Table.zip, spayNeuterVouchers_Table.status, spayNeuterVouchers_Table.sentDate FROM spayNeuterVouchers_Table INNER JOIN people_Table ON spayNeuterVouchers_Table.personID = people_Table.ID WHERE spayNeuterVouchers_Table.status = " & sqlStr("Open") & " AND spayNeuterVouchers_Table.rescueID = " & g_rescueID & " ORDER BY lower(people_Table.lastName)"

            ds = ExecuteDataSet(sqlText, dtOpenVouchers, "")

        Catch ex As Exception
            ' Log entries from this method carry the label voucherDB.GetOpen, not the method's
            ' full name, which matters when searching the log.
            WriteErrorLog("Error occurred: voucherDB.GetOpen: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlText & " : " &
                                g_connShelterConnectionString)

        End Try
        Return ds

    End Function

End Module
