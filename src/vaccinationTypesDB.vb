Imports System.Data.SqlClient
Module vaccinationTypesDB

    ''' <summary>
    ''' Inserts one vaccination type for the current rescue. The rescueID comes from g_rescueID
    ''' rather than the object, while the acronym, entry date, author, animal and type name come
    ''' from vaccinationType. Returns True only when ExecuteNonQuery reports success; any exception
    ''' is logged and turns into False.
    ''' </summary>
    Public Function addNewVaccinationType(ByVal vaccinationType As cVaccinationType) As Boolean

        'force date into USA format
        cultureSpecificDateFormat("USA")

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try


            ' Text values go through sqlStr, while g_rescueID is concatenated bare. The date uses
            ' a custom 24-hour pattern whose ':' is the culture's time separator, so the output
            ' depends on the culture set just above.
            SQLcmd = "INSERT into vaccinationTypes_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalType, vaccinationType)" &
        "VALUES(" & g_rescueID & " , " & sqlStr(vaccinationType.rescueAcronym) & " , " & sqlStr(vaccinationType.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(vaccinationType.enteredBy) & " , " &
        sqlStr(vaccinationType.animal) & " , " &
        sqlStr(vaccinationType.vaccinationType) & ")"

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            ' The log line holds the exception message, the stack trace, the SQL text built so far
            ' and the connection string. The SQL text is empty if the failure came before it was
            ' assigned, and success stays False.
            WriteErrorLog("Error occurred: vaccinationTypesDB.addNewVaccinationType: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        ' The box appears both after a caught exception and when ExecuteNonQuery returns False.
        If Not success Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
        End If

        Return success
    End Function
    ''' <summary>
    ''' Takes no argument: the row is chosen by g_recordID, which the caller must set first. It is
    ''' removed only if it also belongs to g_rescueID.
    ''' </summary>
    Public Function deleteVaccinationType() As Boolean

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "DELETE from vaccinationTypes_Table WHERE vaccinationTypes_Table.ID = " & g_recordID &
                     " AND rescueID = " & g_rescueID

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinationTypesDB.deleteVaccinationType: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        If Not success Then
            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
        End If

        Return success

    End Function

    ''' <summary>
    ''' Returns ID and vaccinationType for one animal type within the current rescue, sorted by
    ''' name. dtVaccinationTypes is handed straight to ExecuteDataSet. On an exception the result
    ''' stays Nothing, so callers must test for it before using it.
    ''' </summary>
    Public Function GetVaccinationTypes(ByVal dtVaccinationTypes As String,
                                        ByVal S_AnimalPlural As String) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim dsVaccinationTypes As DataSet = Nothing

        Try

            SQLcmd = "SELECT ID, vaccinationType" &
                     " FROM vaccinationTypes_Table" &
                     " WHERE vaccinationTypes_Table.animalType = " & sqlStr(S_AnimalPlural) &
                     " AND rescueID = " & g_rescueID &
                     " ORDER BY vaccinationType"

            dsVaccinationTypes = ExecuteDataSet(SQLcmd, dtVaccinationTypes, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinationTypesDB.GetVaccinationTypes: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return dsVaccinationTypes
    End Function
    ''' <summary>
    ''' Matches on ID alone, so the row comes back whatever its rescueID.
    ''' </summary>
    Public Function GetVaccinationTypeByID(ByVal dtVaccinationTypes As String,
                                   ByVal s_recordID As Integer) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_VaccinationTypes As DataSet = Nothing

        Try

            SQLcmd = "SELECT * FROM vaccinationTypes_Table" &
                     " WHERE ID = " & s_recordID &
                     " ORDER BY vaccinationType"

            ds_VaccinationTypes = ExecuteDataSet(SQLcmd, dtVaccinationTypes, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinationTypesDB.GetVaccinationTypeByID: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return ds_VaccinationTypes
    End Function
    ''' <summary>
    ''' Changes only the vaccinationType column of the row picked by g_recordID. The animal type,
    ''' entry details and rescue keep their inserted values, and the WHERE clause does not test
    ''' rescueID.
    ''' </summary>
    Public Function UpdateVaccinationType(ByVal vaccinationType As cVaccinationType) As Boolean

        'force date into USA format
        cultureSpecificDateFormat("USA")

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "UPDATE vaccinationTypes_Table" &
                     " SET vaccinationType = " & sqlStr(vaccinationType.vaccinationType) &
                     " WHERE ID = " & g_recordID

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinationTypesDB.UpdateVaccinationType: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        If Not success Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
        End If

        Return success
    End Function
End Module
