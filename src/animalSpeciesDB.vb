''' <summary>
''' Reads and writes rows of animalSpecies_Table for the current rescue. Each method builds its SQL
''' statement as text and runs it through ExecuteNonQuery or ExecuteDataSet. The queries, the delete
''' and the update all filter on the global g_rescueID, so one rescue's species stay apart from
''' another's. Delete and update act on the row whose ID is in g_recordID, so the caller must set it
''' first. On failure each method writes to WriteErrorLog, including the statement, and then returns
''' False or Nothing instead of throwing.
''' </summary>
Module animalSpeciesDB

    Public Function addNewAnimalSpecie(animalSpecie As cAnimalSpecie) As Boolean

        cultureSpecificDateFormat("USA")

        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            ' The rescue ID is taken from the passed object rather than from g_rescueID, unlike
            ' every other statement here. The date is written with the fixed yyyy-MM-dd HH:mm:ss
            ' pattern, so the stored text does not depend on the current culture.
            strSQL = "INSERT into animalSpecies_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalType, specie)" &
                     "VALUES(" & animalSpecie.rescueID & " , " & sqlStr(animalSpecie.rescueAcronym) & " , " &
                              sqlStr(animalSpecie.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                              sqlStr(animalSpecie.enteredBy) & " , " &
                              sqlStr(animalSpecie.animalType) & " , " &
                              sqlStr(animalSpecie.specie) & ")"

            returnValue = ExecuteNonQuery(strSQL, "")

            ' The message appears only when ExecuteNonQuery returns False. If an exception is
            ' thrown, the message is skipped, the Catch logs it, and the function still returns
            ' False.
            If returnValue = False Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            End If

            Return returnValue
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.addNewAnimalSpecie: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return returnValue

    End Function

    Public Function DeleteAnimalSpecie() As Boolean

        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            ' g_recordID picks the row and g_rescueID keeps the delete inside the current rescue.
            ' If the ID belongs to another rescue, no row matches.
            strSQL = "DELETE from animalSpecies_Table WHERE animalSpecies_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID

            returnValue = ExecuteNonQuery(strSQL, "")

            If returnValue = False Then
                MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
            Else
                ' g_message is set only on success, and is left for the caller to show.
                g_message = "Animal Specie Deleted"
            End If

            Return returnValue

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.DeleteAnimalSpecie: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return returnValue

    End Function

    Public Function getAnimalSpecies(dtAnimalSpecies, s_animalType) As DataSet

        Dim strSQL As String = String.Empty
        Dim dataSet As DataSet = Nothing

        Try

            ' Returns only ID and specie for the given animal type, sorted by name. After an
            ' exception dataSet stays Nothing, so callers must check for that.
            strSQL = "SELECT ID, specie FROM animalSpecies_Table WHERE animalType = " & sqlStr(s_animalType) & " AND rescueID = " & g_rescueID & " ORDER BY specie"

            ' dtAnimalSpecies is passed on as the name of the table that holds the result.
            dataSet = ExecuteDataSet(strSQL, dtAnimalSpecies, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.getAnimalSpecies: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return dataSet

    End Function
    Public Function GetAnimalSpeciesByID(dtAnimalSpecies As String, s_recordId As Integer) As DataSet

        Dim strSQL As String = String.Empty
        Dim dataSet As DataSet = Nothing

        Try

            ' Unlike getAnimalSpecies, this also returns animalType. The Integer s_recordId still
            ' passes through sqlStr here, whereas g_rescueID is appended directly.
            strSQL = "SELECT ID, specie, animalType FROM animalSpecies_Table WHERE ID = " & sqlStr(s_recordId) & " AND rescueID = " & g_rescueID

            dataSet = ExecuteDataSet(strSQL, dtAnimalSpecies, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalSpeciesByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return dataSet

    End Function

    Public Function UpdateAnimalSpecie(animalSpecie As cAnimalSpecie) As Boolean

        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            cultureSpecificDateFormat("USA")

            ' Only the specie column changes. The animal type, date and enteredBy written at
            ' insert stay as they were.
            strSQL = "UPDATE animalSpecies_Table SET specie = " & sqlStr(animalSpecie.specie) &
                     " WHERE ID = " & g_recordID & " AND rescueID = " & g_rescueID

            returnValue = ExecuteNonQuery(strSQL, "")

            If returnValue = False Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            End If

            Return returnValue
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimalSpecie: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return returnValue

    End Function

End Module
