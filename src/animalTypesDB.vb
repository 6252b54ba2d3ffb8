''' <summary>
''' Maintains animalTypes_Table for the current rescue: it adds, deletes, lists, fetches by ID and
''' renames types, and finds the ID of a newly added row. Each method builds SQL as text, scoped by
''' the global g_rescueID, and runs it through ExecuteNonQuery or ExecuteDataSet. Delete and update
''' use the row in g_recordID, so the caller sets that before calling. After an add,
''' GetIDJustAssigned reads back the new ID by looking for the highest ID entered by g_userID.
''' </summary>
Module animalTypesDB

    Public Function AddNewAnimalTypes(animalType As cAnimalType) As Boolean

        cultureSpecificDateFormat("USA")

        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            ' Here the rescue ID comes from g_rescueID, not from the passed object.
            ' GetIDJustAssigned finds this row again only if enteredBy equals g_userID.
            strSQL = "INSERT into animalTypes_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalType)" &
                     "VALUES(" & g_rescueID & " , " & sqlStr(animalType.rescueAcronym) & " , " &
                              sqlStr(animalType.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                              sqlStr(animalType.enteredBy) & " , " &
                              sqlStr(animalType.animalType) & ")"

            returnValue = ExecuteNonQuery(strSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.AddNewAnimalTypes: " & ex.Message & " : " & ex.StackTrace)
        End Try

        ' This check sits after the Try. The message therefore appears both when ExecuteNonQuery
        ' returns False and when an exception left returnValue at False.
        If returnValue = False Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
        End If

        Return returnValue

    End Function

    Public Function DeleteAnimalType() As Boolean
        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            strSQL = "DELETE from animalTypes_Table WHERE animalTypes_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID

            returnValue = ExecuteNonQuery(strSQL, "")


        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.DeleteAnimalType: " & ex.Message & " : " & ex.StackTrace)
        End Try

        ' As in the add, this check follows the Try, so a logged exception also shows the message.
        If returnValue = False Then
            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
        End If

        Return returnValue
    End Function

    Public Function getAnimalTypes(dtAnimalTypes) As DataSet

        Dim strSQL As String = String.Empty
        Dim dataSet As DataSet = Nothing

        Try

            ' Types are ordered by ID rather than by name, unlike the species list.
            strSQL = "SELECT ID, animalType FROM animalTypes_Table WHERE animalTypes_Table.rescueID = " & g_rescueID & " ORDER BY ID"

            dataSet = ExecuteDataSet(strSQL, dtAnimalTypes, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.getAnimalTypes: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return dataSet

    End Function

    Public Function GetAnimalTypeByID(dtAnimalTypes As String, s_recordID As Integer) As DataSet

        Dim strSQL As String = String.Empty
        Dim dataSet As DataSet = Nothing

        Try

            ' Both conditions must hold. An ID that belongs to another rescue returns an empty
            ' table rather than that row.
            strSQL = "SELECT ID, animalType FROM animalTypes_Table WHERE animalTypes_Table.rescueID = " & g_rescueID & " And ID = " & s_recordID & " ORDER BY ID"

            dataSet = ExecuteDataSet(strSQL, dtAnimalTypes, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.getAnimalTypes: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return dataSet

    End Function

    Public Function UpdateAnimalType(animalType As cAnimalType) As Boolean

        cultureSpecificDateFormat("USA")

        Dim strSQL As String = String.Empty
        Dim returnValue As Boolean = False

        Try

            strSQL = "UPDATE animalTypes_Table SET animalType = " & sqlStr(animalType.animalType) &
                     " WHERE ID = " & g_recordID & " AND rescueID = " & g_rescueID

            returnValue = ExecuteNonQuery(strSQL, "")


            ' The early Return and the final Return give the same value. A thrown exception skips
            ' the message, and the function returns False.
            If returnValue = False Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Return returnValue
            End If
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.UpdateAnimalType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        Return returnValue

    End Function

    Public Function GetIDJustAssigned() As Integer

        Dim strSQL As String = String.Empty
        Dim dsAnimalTypes As DataSet = Nothing

        Try

            ' Rows come newest first: if this user's rows have IDs 4, 9 and 7, row zero holds 9.
            ' If the same user adds another type before this call runs, that later ID is returned
            ' instead.
            strSQL = "SELECT ID FROM animalTypes_Table WHERE enteredBy = " & sqlStr(g_userID) & " AND rescueID = " & g_rescueID & " ORDER BY ID DESC"

            dsAnimalTypes = ExecuteDataSet(strSQL, "dtAnimalTypes", "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalTypesDB.GetIDJustAssigned: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try

        ' Row zero is indexed directly, so at least one matching row must exist and the query must
        ' have succeeded. The table is read back under the same name that was passed to
        ' ExecuteDataSet.
        Return CInt(dsAnimalTypes.Tables("dtAnimalTypes").Rows(0).Item("ID"))

    End Function

End Module
