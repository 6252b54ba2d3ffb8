''' <summary>
''' Writes per-animal behavior answers to animalBehaviors_Table. One function inserts a new row
''' stamped with the current rescue. The other changes only the answer and notes of an existing row,
''' selected by its ID. Both build SQL text with sqlStr quoting the text values, run it through
''' DataAccess.ExecuteNonQuery, and log failures rather than throw, returning False in that case.
''' </summary>
Module singleAnimalBehaviorsDB

    Public Function InsertAnimalBehavior(ByVal behavior As cSingleAnimalBehavior) As Boolean
        CommonHelper.cultureSpecificDateFormat("USA")


        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try


            ' rescueID comes from g_rescueID, not from behavior. animalID and behaviorID are
            ' numeric and go in unquoted, while all text and the date go through sqlStr.
            ' dateEntered is written with the fixed pattern yyyy-MM-dd HH:mm:ss (24-hour clock),
            ' so the stored text does not depend on the machine's date settings.
            s_sql = "INSERT INTO animalBehaviors_Table(rescueID, rescueAcronym, dateEntered, enteredBy, " _
            & "animalID, behaviorID, animalName, behavior, yesOrNo, " _
            & "notes) " _
             & "VALUES (" _
            & g_rescueID & " , " _
            & sqlStr(behavior.rescueAcronym) & " , " _
            & sqlStr(behavior.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " _
            & sqlStr(behavior.enteredBy) & " , " _
            & behavior.animalID & " , " _
            & behavior.behaviorID & " , " _
            & sqlStr(behavior.animalName) & " , " _
            & sqlStr(behavior.behavior) & " , " _
            & sqlStr(behavior.yesOrNo) & " , " _
            & sqlStr(behavior.notes) & ")"

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: singleAnimalBehaviorsDB.InsertAnimalBehavior: " & ex.Message & " : " & ex.StackTrace _
               & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return success

    End Function

    ''' <summary>
    ''' s_behaviorID is matched against the row's ID column, not its behaviorID column.
    ''' </summary>
    Public Function UpdateAnimalBehavior(ByVal behavior As cSingleAnimalBehavior, ByVal s_behaviorID As Integer) As Boolean

        Dim s_sql As String = String.Empty
        Dim success As Boolean = False

        Try

            ' Only yesOrNo and notes change; the rescue, animal, behavior and entry columns keep
            ' their stored values.
            s_sql = "UPDATE animalBehaviors_Table SET yesOrNo = " & sqlStr(behavior.yesOrNo) & " , " _
           & " notes = " & sqlStr(behavior.notes) & " " _
           & "WHERE ID = " & s_behaviorID

            success = DataAccess.ExecuteNonQuery(s_sql, "")

        Catch ex As Exception

            WriteErrorLog("Error occurred: singleAnimalBehaviorsDB.UpdateAnimalBehavior: " & ex.Message & " : " & ex.StackTrace _
            & Environment.NewLine & s_sql & " : " & g_connShelterConnectionString)
        End Try

        Return success

    End Function
End Module
