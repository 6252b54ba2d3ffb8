Imports System.Data.SqlClient

Module vaccinesDB

    ''' <summary>
    ''' Adds a vaccine row for the current rescue and returns True only if ExecuteNonQuery succeeds.
    ''' Unlike the functions in vaccinationTypesDB, it shows no message box on failure, so the
    ''' caller must check the result.
    ''' </summary>
    Public Function InsertVaccine(vaccine As cVaccines) As Boolean
        'force date into USA format
        cultureSpecificDateFormat("USA")

        ' The Boolean becomes the 1 or 0 stored in the table: True gives 1 and False gives 0.
        ' GetVaccines and GetVaccinesByAnimalType list only rows where active = 1, so a vaccine
        ' inserted with active False is saved but never appears in those lists.
        Dim activeCode As Integer = CInt(IIf(vaccine.active.Equals(True), 1, 0))

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            ' Both dates are written as text in year-month-day order. expirationDate is formatted
            ' with the day part only, so any time of day on it is dropped.
            SQLcmd = "INSERT into vaccines_Table(rescueID, rescueAcronym, dateEntered, enteredBy, active, kind, animal, vaccineManufacturer, vaccineSerialNumber, expirationDate) " &
                     "VALUES (" & g_rescueID & " , " & sqlStr(vaccine.rescueAcronym) & " , " & sqlStr(vaccine.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(vaccine.enteredBy) & " , " & activeCode & " , " & sqlStr(vaccine.kind) & " , " & sqlStr(vaccine.animal) & " , " & sqlStr(vaccine.vaccineManufacturer) & " , " & sqlStr(vaccine.vaccineSerialNumber) & " , " & sqlStr(vaccine.expirationDate.ToString("yyyy-MM-dd")) & ")"

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            ' The exception is logged with the SQL text and the connection string, and success is
            ' left False.
            WriteErrorLog("Error occurred: vaccinesDB.InsertVaccine: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return success
    End Function
    ''' <summary>
    ''' The row is chosen by s_vaccineID, not by g_recordID as in DeleteVaccine. Only animal, kind,
    ''' manufacturer, serial number and expiration date change; active, the entry details and the
    ''' rescue fields keep their inserted values.
    ''' </summary>
    Public Function UpdateVaccine(vaccine As cVaccines, ByVal s_vaccineID As Integer) As Boolean

        'force date into USA format
        cultureSpecificDateFormat("USA")

        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "UPDATE vaccines_Table" &
                     " SET animal = " & sqlStr(vaccine.animal) & " , " &
                     " kind = " & sqlStr(vaccine.kind) & " , " &
                     " vaccineManufacturer = " & sqlStr(vaccine.vaccineManufacturer) & " , " &
                     " vaccineSerialNumber = " & sqlStr(vaccine.vaccineSerialNumber) & " , " &
                     " expirationDate = " & sqlStr(vaccine.expirationDate.ToString("yyyy-MM-dd")) &
                     " WHERE ID = " & s_vaccineID

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.UpdateVaccine: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return success
    End Function
    ''' <summary>
    ''' Removes the row whose ID equals g_recordID, which the caller must set beforehand; rescueID
    ''' is not part of the match.
    ''' </summary>
    Public Function DeleteVaccine() As Boolean


        Dim SQLcmd As String = String.Empty
        Dim success As Boolean = False

        Try

            SQLcmd = "DELETE FROM vaccines_Table" &
                     " WHERE ID = " & g_recordID & ""

            success = ExecuteNonQuery(SQLcmd, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.DeleteVaccine: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return success
    End Function

    ''' <summary>
    ''' Lists the active vaccines of the current rescue in ascending dateEntered order, oldest
    ''' first. Returns Nothing if an exception was caught.
    ''' </summary>
    Public Function GetVaccines(ByVal dtVaccines As String) As DataSet
        Dim SQLcmd As String = String.Empty
        Dim ds_vaccines As DataSet = Nothing

        Try

            SQLcmd = "Select ID, kind, animal, vaccineManufacturer, vaccineSerialNumber, expirationDate" &
                     " FROM vaccines_Table" &
                     " WHERE active = 1 " &
                     " And rescueID = " & g_rescueID &
                     " ORDER BY dateEntered"

            ds_vaccines = ExecuteDataSet(SQLcmd, dtVaccines, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.GetVaccines: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return ds_vaccines
    End Function
    ''' <summary>
    ''' Works like GetVaccines with an extra filter that compares the animal column against
    ''' m_animalPlural after sqlStr.
    ''' </summary>
    Public Function GetVaccinesByAnimalType(ByVal dtVaccines As String,
                                            ByVal m_animalPlural As String) As DataSet
        Dim SQLcmd As String = String.Empty
        Dim ds_vaccines As DataSet = Nothing

        Try

            SQLcmd = "Select ID, kind, animal, vaccineManufacturer, vaccineSerialNumber, expirationDate" &
                     " FROM vaccines_Table" &
                     " WHERE active = 1 " &
                     " AND vaccines_Table.animal = " & sqlStr(m_animalPlural) &
                     " And rescueID = " & g_rescueID &
                     " ORDER BY dateEntered"

            ds_vaccines = ExecuteDataSet(SQLcmd, dtVaccines, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.GetVaccinesByAnimalType: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try

        Return ds_vaccines
    End Function
    ''' <summary>
    ''' Reads vaccinationTypes_Table, not vaccines_Table. For the same animal string and rescue it
    ''' returns the same ID and vaccinationType rows, in the same order, as
    ''' vaccinationTypesDB.GetVaccinationTypes.
    ''' </summary>
    Public Function GetVaccineKindsByAnimalType(ByVal dtVaccineKinds As String,
                                                ByVal m_animalPlural As String) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vaccineKinds As DataSet = Nothing

        Try


            SQLcmd = "Select ID, vaccinationType" &
                     " FROM vaccinationTypes_Table" &
                     " WHERE vaccinationTypes_Table.animalType = " & sqlStr(m_animalPlural) &
                     " And rescueID = " & g_rescueID &
                     " ORDER BY vaccinationTypes_Table.vaccinationType"

            ds_vaccineKinds = ExecuteDataSet(SQLcmd, dtVaccineKinds, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.GetVaccineKindsByAnimalType: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try


        Return ds_vaccineKinds
    End Function

    ''' <summary>
    ''' Fetches every column of one vaccine by ID with no rescue or active filter, so inactive rows
    ''' are found too.
    ''' </summary>
    Public Function GetVaccineRecord(ByVal dtVaccine As String,
                                     ByVal s_vaccineID As Integer) As DataSet

        Dim SQLcmd As String = String.Empty
        Dim ds_vaccines As DataSet = Nothing

        Try

            SQLcmd = "SELECT * FROM vaccines_Table" &
                     " WHERE vaccines_Table.ID = " & s_vaccineID

            ds_vaccines = ExecuteDataSet(SQLcmd, dtVaccine, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: vaccinesDB.GetVaccineRecord: " & ex.Message & " : " & ex.StackTrace & System.Environment.NewLine & SQLcmd & " : " & g_connShelterConnectionString)
        End Try


        Return ds_vaccines
    End Function
End Module
