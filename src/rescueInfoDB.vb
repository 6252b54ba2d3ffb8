''' <summary>
''' Reads and updates the single rescue_Table row identified by the shared g_rescueID. Both
''' functions build SQL text, pass it to DataAccess, and on any exception write the message, stack
''' trace, SQL text and connection string to the error log instead of throwing. Callers therefore
''' learn of a failure only through the return value: False from the update, Nothing from the read.
''' </summary>
Module rescueInfoDB

    Public Function updateRescueInfo(ByVal shelterInfo) As Boolean

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try

            ' Every text field passes through sqlStr before concatenation. The row is chosen by
            ' g_rescueID and not by anything on shelterInfo, so that global must be set first.
            ' shelterInfo is untyped, so its members are resolved late at runtime, and a member
            ' that does not exist throws into the Catch.
            s_sql = "UPDATE rescue_Table SET rescueName = " & sqlStr(shelterInfo.rescueName) & " , " _
            & " street = " & sqlStr(shelterInfo.street) & " , " _
            & " city = " & sqlStr(shelterInfo.city) & " , " _
            & " state = " & sqlStr(shelterInfo.state) & " , " _
            & " zip = " & sqlStr(shelterInfo.zip) & " , " _
            & " phone = " & sqlStr(shelterInfo.phone) & " , " _
            & " taxIDNo = " & sqlStr(shelterInfo.taxIDNo) & " , " _
            & " email = " & sqlStr(shelterInfo.email) & " , " _
            & " website = " & sqlStr(shelterInfo.website) & " , " _
            & " facebook = " & sqlStr(shelterInfo.facebook) & " , " _
            & " twitter = " & sqlStr(shelterInfo.twitter) & " , " _
            & " petfinder = " & sqlStr(shelterInfo.petfinder) & " , " _
            & " petfinderID = " & sqlStr(shelterInfo.petfinderID) & " , " _
            & " rescueGroupsID = " & sqlStr(shelterInfo.rescueGroupsID) & " " _
            & "WHERE ID = " & g_rescueID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: rescueInfoDB.updateRescueInfo: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        ' Stays False if building or running the statement threw; otherwise it is whatever
        ' ExecuteNonQuery reported.
        Return success

    End Function
    Public Function getRescueInfo(ByVal dtRescue) As DataSet

        Dim s_sql As String = String.Empty
        Dim ds As DataSet = Nothing


        Try

            ' Only the current rescue's row is selected, and only while its active column is 1.
            s_sql = "SELECT * FROM rescue_Table " _
          & "WHERE rescue_Table.ID = " & g_rescueID & " " _
          & "AND rescue_Table.active = " & 1

            ds = DataAccess.ExecuteDataSet(s_sql, dtRescue, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: rescueInfoDB.getRescueInfo: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        ' Nothing when the query threw.
        Return ds

    End Function


End Module
