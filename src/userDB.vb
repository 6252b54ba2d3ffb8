''' <summary>
''' Stores and looks up application users in users_Table. It creates and edits user rows, lists
''' users of the current rescue, loads one user into a cUser, and checks credentials and whether a
''' login ID is taken. It also saves colours and contact details for the signed-in user. Most
''' queries are scoped by the shared globals g_rescueID and g_userID, and the two functions that
''' fill a cUser also overwrite g_rescueID, g_rescueAcronym and g_userID from the row they find, so
''' such a lookup switches the current context. Each function catches its own exceptions, logs them
''' with WriteErrorLog, and returns False or Nothing instead of throwing.
''' </summary>
Module userDB

    Public Function insertUserRecord(ByVal user As cUser) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        ' Booleans are stored as the integers 1 and 0; IIf evaluates both branches, which costs
        ' nothing here because both are constants.
        Dim active As Integer = IIf(user.active = True, 1, 0)
        Dim authorizedToMakeBackups As Integer = IIf(user.authorizedToMakeBackups = True, 1, 0)

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try

            ' The new row is always tied to g_rescueID. Dates are written as text: dateEntered
            ' with its time, dateActive and dateInactive as date only (yyyy-MM-dd), so any time
            ' part on those two is dropped.
            s_sql = "INSERT INTO users_Table(rescueID, rescueAcronym, dateEntered, enteredBy, userName, phone, " _
            & "email, role, clinicName, active, dateActive, dateInactive, authorizedToMakeBackups, " _
            & "userID, userPassword, mainPagesColor, subPagesColor, flaggedItemsColor, " _
            & "notes)" _
            & "VALUES(" _
            & g_rescueID & " , " _
            & sqlStr(user.rescueAcronym) & " , " _
            & sqlStr(user.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " _
            & sqlStr(user.enteredBy) & " , " _
            & sqlStr(user.userName) & " , " _
            & sqlStr(user.phone) & " , " _
            & sqlStr(user.email) & " , " _
            & sqlStr(user.role) & " , " _
            & sqlStr(user.clinicName) & " , " _
            & active & " , " _
            & sqlStr(user.dateActive.ToString("yyyy-MM-dd")) & " , " _
            & sqlStr(user.dateInactive.ToString("yyyy-MM-dd")) & " , " _
            & authorizedToMakeBackups & " , " _
            & sqlStr(user.userID) & " , " _
            & sqlStr(user.userPassword) & " , " _
            & sqlStr(user.mainPagesColor) & " , " _
            & sqlStr(user.subPagesColor) & " , " _
            & sqlStr(user.flaggedItemsColor) & " , " _
            & sqlStr(user.notes) & ")"

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: userDB.insertUserRecord: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & g_connShelterConnectionString)
        End Try

        ' False when building or running the insert threw.
        Return success

    End Function
    ''' <summary>
    ''' Lists the current rescue's users filtered by status: m_active True selects rows with active
    ''' = 1, False selects active = 0. Only the six named columns come back, in the table named by
    ''' dtUsers.
    ''' </summary>
    Public Function getUsers(ByVal m_active As Boolean, ByVal dtUsers As String) As DataSet
        Dim active As Integer = IIf(m_active = True, 1, 0)

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing


        Try

            s_sql = "SELECT ID, userName, userID, role, dateActive, dateInactive FROM users_Table " _
          & "WHERE users_Table.active = " & active & " " _
          & "And users_Table.rescueID = " & g_rescueID

            ds = DataAccess.ExecuteDataSet(s_sql, dtUsers, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: userDB.getUsers: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds


    End Function
    ''' <summary>
    ''' Loads the users_Table row whose ID equals peopleID into a new cUser, or returns Nothing when
    ''' no row matches or the query fails. On a match it also copies the row's rescueID,
    ''' rescueAcronym and userID into the globals, making that user's rescue the current one.
    ''' </summary>
    Public Function getUserById(ByVal peopleID As Integer) As cUser
        If String.IsNullOrEmpty(peopleID) Then
            Return Nothing
        Else

            Dim s_sql As String = String.Empty
            Dim user As New cUser
            Try
                Dim userID As Integer = Convert.ToInt32(peopleID)
                s_sql = "Select * FROM [users_Table] " _
                   & "WHERE ID = " & userID

                Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, "dtUser", "")

                ' Only the first row is read; ID is expected to identify one row.
                If Not ds Is Nothing AndAlso ds.Tables("dtUser").Rows.Count > 0 Then

                    ' The globals are replaced before the cUser fields are filled. If a later
                    ' assignment throws, the context has already changed even though Nothing is
                    ' returned.
                    g_rescueID = ds.Tables("dtUser").Rows(0)("rescueID")
                    g_rescueAcronym = ds.Tables("dtUser").Rows(0)("rescueAcronym")
                    g_userID = ds.Tables("dtUser").Rows(0)("userID")

                    user.userName = ds.Tables("dtUser").Rows(0)("userName")
                    user.phone = ds.Tables("dtUser").Rows(0)("phone")
                    user.email = ds.Tables("dtUser").Rows(0)("email")
                    user.userID = ds.Tables("dtUser").Rows(0)("userID")
                    user.userPassword = ds.Tables("dtUser").Rows(0)("userPassword")
                    user.role = ds.Tables("dtUser").Rows(0)("role")
                    user.active = ds.Tables("dtUser").Rows(0)("active")
                    user.dateActive = ds.Tables("dtUser").Rows(0)("dateActive")
                    user.dateInactive = ds.Tables("dtUser").Rows(0)("dateInactive")
                    user.authorizedToMakeBackups = ds.Tables("dtUser").Rows(0)("authorizedToMakeBackups")
                    user.mainPagesColor = ds.Tables("dtUser").Rows(0)("mainPagesColor")
                    user.subPagesColor = ds.Tables("dtUser").Rows(0)("subPagesColor")
                    user.notes = ds.Tables("dtUser").Rows(0)("notes")

                    Return user
                End If

                Return Nothing


            Catch ex As Exception

                Call WriteErrorLog("Error occurred: userDB.getUserById: " & ex.Message & " : " & ex.StackTrace _
                & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
                Return Nothing

            End Try
        End If
    End Function

    ''' <summary>
    ''' Finds the user with this login ID inside the current rescue. Single quotes in the ID are
    ''' doubled so it stays inside the quoted literal; for example ab'c is sent as 'ab''c'. A match
    ''' fills a cUser and updates the same three globals as getUserById.
    ''' </summary>
    Public Function GetUserByUserIdRescueId(ByVal s_userID) As cUser

        Dim s_sql As String = String.Empty
        Try
            s_sql = "SELECT * FROM users_Table " _
               & "WHERE userID = '" & Replace(CStr(s_userID), "'", "''") & "' and rescueID = " & g_rescueID

            Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, "dtUser", "")

            If Not ds Is Nothing AndAlso ds.Tables("dtUser").Rows.Count > 0 Then

                g_rescueID = ds.Tables("dtUser").Rows(0)("rescueID")
                g_rescueAcronym = ds.Tables("dtUser").Rows(0)("rescueAcronym")
                g_userID = ds.Tables("dtUser").Rows(0)("userID")

                Dim user As New cUser
                user.userName = ds.Tables("dtUser").Rows(0)("userName")
                user.phone = ds.Tables("dtUser").Rows(0)("phone")
                user.email = ds.Tables("dtUser").Rows(0)("email")
                user.userID = ds.Tables("dtUser").Rows(0)("userID")
                user.userPassword = ds.Tables("dtUser").Rows(0)("userPassword")
                user.role = ds.Tables("dtUser").Rows(0)("role")
                user.active = ds.Tables("dtUser").Rows(0)("active")
                user.dateActive = ds.Tables("dtUser").Rows(0)("dateActive")
                user.dateInactive = ds.Tables("dtUser").Rows(0)("dateInactive")
                user.authorizedToMakeBackups = ds.Tables("dtUser").Rows(0)("authorizedToMakeBackups")
                user.mainPagesColor = ds.Tables("dtUser").Rows(0)("mainPagesColor")
                user.subPagesColor = ds.Tables("dtUser").Rows(0)("subPagesColor")
                user.notes = ds.Tables("dtUser").Rows(0)("notes")

                Return user
            End If

            ' No matching row: Nothing, with the globals left as they were.
            Return Nothing
        Catch ex As Exception

            Call WriteErrorLog("Error occurred: userDB.GetUserByUserIdRescueId: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Rewrites the editable fields of the row whose ID is recordID. dateActive, dateEntered,
    ''' enteredBy, clinicName and the colour columns are left as stored, and dateInactive is written
    ''' as date only.
    ''' </summary>
    Public Function updateUserRecord(ByVal user As cUser, ByVal recordID As Integer) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")
        Dim active As Integer = IIf(user.active = True, 1, 0)
        Dim authorizedToMakeBackups As Integer = IIf(user.authorizedToMakeBackups = True, 1, 0)

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try

            s_sql = "UPDATE users_Table SET userName = " & sqlStr(user.userName) & " , " _
            & " phone = " & sqlStr(user.phone) & " , " _
            & " email = " & sqlStr(user.email) & " , " _
            & " role = " & sqlStr(user.role) & " , " _
            & " active = " & active & " , " _
            & " dateInactive = " & sqlStr(user.dateInactive.ToString("yyyy-MM-dd")) & " , " _
            & " userID = " & sqlStr(user.userID) & " , " _
            & " userPassword = " & sqlStr(user.userPassword) & " , " _
            & " authorizedToMakeBackups = " & authorizedToMakeBackups & " , " _
            & " notes = " & sqlStr(user.notes) & " " _
            & "WHERE [ID] = " & recordID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: userDB.updateUserRecord: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & g_connShelterConnectionString)
        End Try

        Return success

    End Function


    ''' <summary>
    ''' Saves the three colour globals to every row whose userID equals g_userID, matching on userID
    ''' alone without rescueID. The globals must already hold the new values when this is called.
    ''' </summary>
    Public Function UpdateUserPreferences(options) As Boolean
        Dim s_sql As String = String.Empty
        Dim success As Boolean = False
        Try

            s_sql = "UPDATE users_Table SET mainPagesColor = " & sqlStr(g_mainPagesColor) & " , " _
            & " subPagesColor = " & sqlStr(g_subPagesColor) & " , " _
            & " flaggedItemsColor = " & sqlStr(g_flaggedItemsColor) & " " _
            & "WHERE userID = " & sqlStr(g_userID)

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: userDB.UpdateUserPreferences: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return success


    End Function

    ''' <summary>
    ''' Besides the password, this also overwrites name, phone and email. The row is chosen by
    ''' g_userID, not by any ID on user.
    ''' </summary>
    Public Function UpdatePassword(user As cUser) As Boolean
        Dim s_sql As String = String.Empty
        Dim success As Boolean = False
        Try

            s_sql = "UPDATE users_Table SET userName = " & sqlStr(user.userName) & " , " _
            & " phone = " & sqlStr(user.phone) & " , " _
            & " email = " & sqlStr(user.email) & " , " _
            & " userPassword = " & sqlStr(user.userPassword) & " " _
            & "WHERE userID = " & sqlStr(g_userID)

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: userDB.UpdatePassword: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & g_connShelterConnectionString)

        End Try
        Return success


    End Function

    ''' <summary>
    ''' Returns True only when an active user with this login ID exists and its stored password
    ''' equals userPassword. String.Compare with ignoreCase False makes the check case sensitive.
    ''' Each rejection sets g_message to Invalid User or Invalid Password for the caller to show. An
    ''' exception returns False and leaves g_message unchanged.
    ''' </summary>
    Public Function verifyCredentials(ByVal s_userID As String, ByVal userPassword As String, ByVal dtUser As String) As Boolean

        Dim s_sql As String = String.Empty

        Try
            s_sql = "Select * FROM users_Table " _
                    & "WHERE active = 1 " _
                    & " AND userid = " & sqlStr(s_userID)

            Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, dtUser, "")

            If ds.Tables(dtUser).Rows.Count = 0 Then
                g_message = "Invalid User"
                Return False
            End If

            ' If several active rows share the login ID, only the first one returned is compared.
            If (String.Compare(userPassword, ds.Tables(dtUser).Rows(0)("userPassword"), False) <> 0) Then
                g_message = "Invalid Password"
                Return False
            End If

            Return True

        Catch ex As Exception
            Call WriteErrorLog("Error occurred:  userDB.VerifyCredentials: " & ex.Message & " : " & ex.StackTrace _
          & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

            Return False

        End Try

    End Function
    ''' <summary>
    ''' The g_userID parameter shadows the global of the same name, so the query uses the caller's
    ''' argument. Inactive users and users of any rescue are included, and Nothing is returned on
    ''' failure.
    ''' </summary>
    Public Function GetUserRecord(ByVal g_userID As String, ByVal dtUser As String) As DataSet
        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            s_sql = "SELECT * FROM users_Table WHERE users_Table.userID = " & sqlStr(g_userID)


            ds = DataAccess.ExecuteDataSet(s_sql, dtUser, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: userDB.GetUserRecord: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function
    ''' <summary>
    ''' True means the login ID already exists in some row, in any rescue and active or not. False
    ''' means no row has it, but False is also returned when the query fails.
    ''' </summary>
    Public Function verifyUserIDUnique(ByVal userid As String, dtUsers As String) As Boolean

        Dim s_sql As String = String.Empty

        Try
            s_sql = "Select userID FROM users_Table " _
                    & "WHERE users_Table.userID = " & sqlStr(userid)

            Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, dtUsers, "")

            If ds.Tables(dtUsers).Rows.Count = 0 Then
                Return False
            End If

            Return True

        Catch ex As Exception
            Call WriteErrorLog("Error occurred: userDB.verifyUserIDUnique: " & ex.Message & " : " & ex.StackTrace _
          & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

            Return False

        End Try

    End Function
    ''' <summary>
    ''' Returns the DataSet when g_userID has at least one row, otherwise the Boolean False, so the
    ''' declared result is Object and callers must check its type.
    ''' </summary>
    Public Function GetUserByUserId(dtUser As String)

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            s_sql = "SELECT * FROM users_Table " _
               & "WHERE userID = " & sqlStr(g_userID)

            ds = DataAccess.ExecuteDataSet(s_sql, "dtUser", "")

        Catch ex As Exception

            Call WriteErrorLog("Error occurred: userDB.GetUserByUserId: " & ex.Message & " : " & ex.StackTrace _
                & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try
        ' This check sits after the Try so that a logged failure, which leaves ds as Nothing, also
        ' ends in False.
        If Not ds Is Nothing AndAlso ds.Tables(dtUser).Rows.Count > 0 Then

            Return ds
        End If

        Return False

    End Function
    ''' <summary>
    ''' Turns a login ID into the user's trimmed name within the current rescue. An empty ID, an
    ''' unknown ID or an error all give an empty string. Because it goes through
    ''' GetUserByUserIdRescueId, a successful lookup also overwrites g_rescueID, g_rescueAcronym and
    ''' g_userID.
    ''' </summary>
    Public Function lookupUserName(ByVal s_userid As String) As String

        If String.IsNullOrEmpty(s_userid) Then
            Return String.Empty
        End If

        Dim s_UserName As String = String.Empty

        Try

            Dim dr As cUser = GetUserByUserIdRescueId(s_userid)

            If Not dr Is Nothing Then

                s_UserName = IIf(Not String.IsNullOrEmpty(dr.userName), dr.userName.Trim, String.Empty)

            Else

                s_UserName = String.Empty

            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred: userDB.lookupUserName: " & ex.Message & " : " & ex.StackTrace)

        End Try

        Return s_UserName

    End Function
    ''' <summary>
    ''' Selects the userCompanyTest column from users_Table; any exception is swallowed without
    ''' being logged.
    ''' </summary>
    Public Function checkColumnExist(dtUsers As String) As Boolean
        Dim success As Boolean = False
        Try
            Dim s_sql As String = "Select userCompanyTest FROM users_Table"
            Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, dtUsers, "")
        Catch ex As Exception
        Finally

        End Try

        Return success

    End Function
    ''' <summary>
    ''' True when users_Table has at least one row and the test column can be selected. False when
    ''' the table is empty or the query throws, for example because the column does not exist.
    ''' </summary>
    Public Function updateQuery(dtUsers As String) As Boolean

        Dim s_sql As String = String.Empty

        Try
            s_sql = "Select test FROM users_Table"

            Dim ds As DataSet = DataAccess.ExecuteDataSet(s_sql, dtUsers, "")

            If ds.Tables(dtUsers).Rows.Count = 0 Then

                Return False
            End If

            Return True

        Catch ex As Exception
            Call WriteErrorLog("Error occurred: userDB.verifyUserIDUnique: " & ex.Message & " : " & ex.StackTrace _
          & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)

            Return False

        End Try

    End Function
End Module
