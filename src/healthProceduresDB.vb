''' <summary>
''' Reads and writes rows of healthProcedures_Table by building SQL text and handing it to
''' DataAccess. The list query is limited to the current g_rescueID. DeleteProcedure and
''' UpdateProcedure choose their row from the shared g_recordID, so a caller must set that global
''' before calling them. Writes return the Boolean from DataAccess.ExecuteNonQuery and show a
''' message box when it is False. Exceptions are logged with WriteErrorLog together with the query
''' text instead of being raised to the caller.
''' </summary>
Module healthProceduresDB

    Public Function AddNewProcedure(procedure As cAnimalHealthProcedure) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim sql As String = String.Empty
        Dim result As Boolean = False

        Try
            ' rescueID is taken from the global g_rescueID, not from the procedure object, while
            ' rescueAcronym comes from the object. dateEntered is written as a 24-hour yyyy-MM-dd
            ' HH:mm:ss string, so a time of 3:05 PM is stored as 15:05:00.
            sql = "INSERT into healthProcedures_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalType, proced)" &
                  "VALUES(" & g_rescueID & " , " & CommonHelper.sqlStr(procedure.rescueAcronym) _
                        & " , " & CommonHelper.sqlStr(procedure.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) _
                        & " , " & CommonHelper.sqlStr(procedure.enteredBy) _
                        & " , " & CommonHelper.sqlStr(procedure.animal) _
                        & " , " & CommonHelper.sqlStr(procedure.procedure) & ")"

            result = DataAccess.ExecuteNonQuery(sql, "")

            If Not result Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            End If

            Return result

        Catch ex As Exception
            ' After a logged exception nothing is returned inside the Try, so the function ends
            ' with the Boolean default of False.
            WriteErrorLog("Error occurred: healthProceduresDB.AddNewProcedure: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

    End Function

    Public Function DeleteProcedure() As Boolean
        Dim sql As String = String.Empty
        Dim result As Boolean = False
        Try
            ' Both ID and rescueID must match, so a g_recordID that belongs to another rescue
            ' deletes no row.
            sql = "DELETE from healthProcedures_Table WHERE healthProcedures_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID
            result = DataAccess.ExecuteNonQuery(sql, "")

            If Not result Then
                MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
            End If

            Return result

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthProceduresDB.DeleteProcedure: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        g_message = "Procedure deleted"
        Return result
    End Function

    Public Function GetProcedures(S_AnimalPlural As String, dtProcedures As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' S_AnimalPlural must equal the stored animalType exactly as AddNewProcedure wrote it.
            ' Only ID and proced are returned, sorted by procedure text. After an exception ds
            ' stays Nothing, so callers must check for Nothing.
            sql = "SELECT ID, proced FROM healthProcedures_Table WHERE animalType = " & CommonHelper.sqlStr(S_AnimalPlural) & " AND rescueID = " & g_rescueID & " ORDER BY proced"

            ds = DataAccess.ExecuteDataSet(sql, dtProcedures, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthProceduresDB.GetProcedures: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    Public Function GetProceduresByID(dtProcedures As String, s_recordID As Integer) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Selects every column by the s_recordID argument alone, with no rescueID condition,
            ' unlike GetProcedures.
            sql = "SELECT * FROM healthProcedures_Table WHERE ID = " & s_recordID & " ORDER BY proced"

            ds = DataAccess.ExecuteDataSet(sql, dtProcedures, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthProceduresDB.GetProceduresByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    Public Function UpdateProcedure(procedure As cAnimalHealthProcedure) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")

        Dim sql As String = String.Empty
        Dim result As Boolean = False

        Try
            ' Only the proced column changes. The row is chosen by g_recordID without a rescueID
            ' condition, so animalType and the entry fields keep their inserted values.
            sql = "UPDATE healthProcedures_Table SET proced = " & CommonHelper.sqlStr(procedure.procedure) & " WHERE ID = " & g_recordID

            result = DataAccess.ExecuteNonQuery(sql, "")

            If Not result Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            End If

            Return result

        Catch ex As Exception
            WriteErrorLog("Error occurred: healthProceduresDB.UpdateProcedure: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        g_message = "Procedure(s) Updated"

    End Function

End Module
