Imports System.Data.SqlClient

Module vetDB

    ''' <summary>
    ''' Adds a vet for the current rescue, linked to vet.clinicID. The clinicID is concatenated as a
    ''' number while the text fields go through sqlStr. Returns the ExecuteNonQuery result, or False
    ''' after a logged exception, and shows nothing to the user.
    ''' </summary>
    Public Function InsertVet(vet As cVet) As Boolean

        'force date into USA format
        cultureSpecificDateFormat("USA")

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "INSERT INTO vets_Table(rescueID, rescueAcronym, dateEntered, enteredBy, clinicID, vetName)" &
        " VALUES (" & g_rescueID & " , " & sqlStr(vet.rescueAcronym) & " , " & sqlStr(vet.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(vet.enteredBy) & " , " & vet.clinicID & " , " & sqlStr(vet.vetName) & ")"

            success = ExecuteNonQuery(SQLcmd, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.InsertVet: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return success
    End Function
    ''' <summary>
    ''' Renames the vet whose ID is g_recordID, so the caller must set g_recordID first. Only
    ''' vetName changes.
    ''' </summary>
    Public Function UpdateVet(vet As cVet) As Boolean

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "UPDATE vets_Table" &
                     " SET vetName = " & sqlStr(vet.vetName) &
                     " WHERE ID = " & g_recordID

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.UpdateVet: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return success
    End Function
    ''' <summary>
    ''' Deletes by g_recordID alone, without the rescueID test that deleteVaccinationType applies.
    ''' </summary>
    Public Function DeleteVet() As Boolean

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "DELETE from vets_Table WHERE ID = " & g_recordID


            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.DeleteVet: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try


        Return success
    End Function
    ''' <summary>
    ''' Matches the vet row's own ID against s_recordID, together with g_rescueID; the clinicID
    ''' column is not used in the filter.
    ''' </summary>
    Public Function GetVetsByClinicId(ByVal dtVetRecords As String,
                                      ByVal s_recordID As Integer) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vetRecords As DataSet = Nothing

        Try


            SQLcmd = "SELECT * FROM vets_Table WHERE rescueID = " & g_rescueID &
                     " AND ID = " & s_recordID

            ds_vetRecords = ExecuteDataSet(SQLcmd, dtVetRecords, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.GetVetsByClinicId: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try


        Return ds_vetRecords
    End Function
    ''' <summary>
    ''' Lists ID and vetName for the clinic in g_clinicID within the current rescue, sorted by name.
    ''' Both globals must be set before the call.
    ''' </summary>
    Public Function GetVets(ByVal dtVets As String) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vets As DataSet = Nothing

        Try

            SQLcmd = "SELECT ID, vetName FROM vets_Table WHERE rescueID = " & g_rescueID & " AND clinicID = " & g_clinicID & " ORDER BY vetName;"

            ds_vets = ExecuteDataSet(SQLcmd, dtVets, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.GetVets: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try
        Return ds_vets
    End Function
    ''' <summary>
    ''' Unlike GetVets, takes the clinic as a parameter, ignores rescueID and returns vetName only,
    ''' without ID. The number is turned into text by CStr (7 becomes "7") and then passed through
    ''' sqlStr.
    ''' </summary>
    Public Function GetVetsByClinic(ByVal dtVetsbyClinic As String,
                                    ByVal s_clinicID As Integer) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vetsByClinic As DataSet = Nothing

        Try

            SQLcmd = "SELECT vetName FROM vets_Table WHERE vets_Table.clinicID = " & sqlStr(CStr(s_clinicID)) & " ORDER BY vetName"

            ds_vetsByClinic = ExecuteDataSet(SQLcmd, dtVetsbyClinic, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.GetVetsByClinic: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return ds_vetsByClinic
    End Function
    ''' <summary>
    ''' Returns all columns of the vet whose ID is s_vetId, with no rescue filter. Nothing comes
    ''' back if an exception was caught.
    ''' </summary>
    Public Function GetVet(ByVal dtVets As String,
                       ByVal s_vetId As Integer) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vets As DataSet = Nothing

        Try

            SQLcmd = "SELECT * FROM vets_Table WHERE ID = " & s_vetId

            ds_vets = ExecuteDataSet(SQLcmd, dtVets, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vetDB.GetVet: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return ds_vets
    End Function
End Module
