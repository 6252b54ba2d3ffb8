''' <summary>
''' Stores and looks up medicines_Table rows by building SQL text for DataAccess from cMedicine
''' objects. InsertMedicine stamps each new row with g_rescueID, and GetMedicines lists that
''' rescue's medicines by name. GetMedicineByMedicineId and UpdateMedicine act on the row named by
''' the shared g_recordID, so the caller must set that global first. Writes return the
''' ExecuteNonQuery Boolean and reads return a DataSet; after a logged exception these become False
''' or Nothing.
''' </summary>
Module medicinesDB
    Public Function InsertMedicine(medicine As cMedicine) As Boolean

        CommonHelper.cultureSpecificDateFormat("USA")
        ' monthlyMed is stored as an integer flag: 1 when the object's monthlyMed equals True and
        ' 0 otherwise. IIf returns Object, which is why CInt is needed.
        Dim i_monthlyMed As Integer = CInt(IIf(medicine.monthlyMed.Equals(True), 1, 0))

        Dim sql As String = String.Empty
        Dim result As Boolean = False

        Try
            ' Unlike healthProceduresDB, a failed insert here shows no message box, so the caller
            ' sees only the False result.
            sql = "INSERT INTO medicines_Table(rescueID, rescueAcronym, dateEntered, enteredBy, medicineName, usedFor, monthlyMed, formulation, notes)" &
                  " VALUES (" & g_rescueID & " , " & CommonHelper.sqlStr(medicine.rescueAcronym) _
                        & " , " & CommonHelper.sqlStr(medicine.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) _
                        & " , " & CommonHelper.sqlStr(medicine.enteredBy) _
                        & " , " & CommonHelper.sqlStr(medicine.medicineName) _
                        & " , " & CommonHelper.sqlStr(medicine.usedFor) _
                        & " , " & i_monthlyMed _
                        & " , " & CommonHelper.sqlStr(medicine.formulation) _
                        & " , " & CommonHelper.sqlStr(medicine.notes) &
                  ")"

            result = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medicinesDB.InsertMedicine: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return result

    End Function

    Public Function GetMedicines(dtMedicines As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Reads only ID, medicineName and usedFor, sorted by medicineName.
            ' GetMedicineByMedicineId returns the full row.
            sql = "Select ID, medicineName, usedFor FROM medicines_Table WHERE rescueID = " & g_rescueID & " ORDER by medicineName"

            ds = DataAccess.ExecuteDataSet(sql, dtMedicines, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medicinesDB.GetMedicines: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function

    Public Function GetMedicineByMedicineId(dtmedicine As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' The row comes from the global g_recordID rather than from a parameter, and no
            ' rescueID condition applies.
            sql = "Select * FROM medicines_Table WHERE ID = " & g_recordID

            ds = DataAccess.ExecuteDataSet(sql, dtmedicine, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medicinesDB.GetMedicineByMedicineId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds
    End Function

    Public Function GetMedicineByName(dtMedicine As String, s_medicineName As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Matches the name exactly across every rescueID, so the DataSet may hold rows from
            ' other rescues or several rows with the same name.
            sql = "Select * FROM medicines_Table WHERE medicineName = " & sqlStr(s_medicineName)
            ds = DataAccess.ExecuteDataSet(sql, dtMedicine, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medicinesDB.GetMedicineByName: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds
    End Function

    Public Function UpdateMedicine(medicine As cMedicine) As Boolean

        ' Uses the same 1/0 flag conversion as InsertMedicine. dateEntered, enteredBy and the
        ' rescue columns keep their inserted values, and the row is chosen by g_recordID alone.
        Dim i_monthlyMed As Integer = CInt(IIf(medicine.monthlyMed.Equals(True), 1, 0))
        Dim sql As String = String.Empty
        Dim result As Boolean = False
        Try
            sql = "UPDATE medicines_Table Set medicineName = " & CommonHelper.sqlStr(medicine.medicineName) _
                    & " ,  usedFor = " & CommonHelper.sqlStr(medicine.usedFor) _
                    & " ,  formulation = " & CommonHelper.sqlStr(medicine.formulation) _
                    & " ,  monthlyMed = " & i_monthlyMed _
                    & " ,  notes = " & CommonHelper.sqlStr(medicine.notes) _
                    & " WHERE ID = " & g_recordID

            result = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: medicinesDB.UpdateMedicine: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try
        Return result
    End Function


End Module
