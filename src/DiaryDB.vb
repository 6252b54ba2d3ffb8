Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SQLite

''' <summary>
''' Diary data access for the current rescue. Each query is built as SQL text, and every failure is
''' written to the error log instead of being thrown.
''' </summary>
Module DiaryDB

    ''' <summary>
    ''' get all the data about the selected diary record
    ''' </summary>
    ''' <param name="dtDiaryRecord"></param>
    ''' <param name="s_recordID"></param>
    ''' <returns>a datset containg all the details about the diary record id sent in</returns>
    ''' <remarks></remarks>
    Function GetDiaryRecordById(ByVal dtDiaryRecord As String, ByVal s_recordID As Integer) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            sql = "SELECT * FROM diary_Table WHERE ID = " & s_recordID
            ds = DataAccess.ExecuteDataSet(sql, dtDiaryRecord, "")

        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred: diaryDB.GetDiaryRecordById: " & ex.Message & " : " & ex.StackTrace &
                                  Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        ' This is Nothing when the query throws, so callers must check before reading tables.
        Return ds
    End Function

    ''' <summary>
    ''' Get key information on all the diary records attached to the selected animal
    ''' </summary>
    ''' <param name="dtDiaryRecords"></param>
    ''' <returns>a dataset holding the list of diary records</returns>
    ''' <remarks></remarks>
    Function GetAnAnimalsDiaryRecords(ByVal dtDiaryRecords As String) As DataSet
        Dim sql As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' g_rescueID and g_animalID must be set before calling, because they alone pick the
            ' rows.
            sql = "SELECT ID, diaryRecordDate, notes" &
                  " FROM diary_Table" &
                  " WHERE diary_Table.rescueID = " & g_rescueID &
                  " AND animalID = " & g_animalID &
                  " ORDER BY diary_Table.ID, diary_Table.diaryRecordDate"

            ds = DataAccess.ExecuteDataSet(sql, dtDiaryRecords, "")

        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred: diaryDB.GetDiaryRecords: " & ex.Message & " : " & ex.StackTrace &
                                  Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return ds
    End Function

    '*******************************************************************************************************************************
    'Records
    '*******************************************************************************************************************************

    ''' <summary>
    ''' create a new diary record
    ''' </summary>
    ''' <param name="diaryEntry"></param>
    ''' <returns>true on success otherwise false. </returns>
    ''' <remarks>true on success otherwise false.</remarks>
    Function AddNewDiaryRecord(ByVal diaryEntry As cDiary) As Boolean
        Dim sql As String = String.Empty
        Dim blnResult As Boolean = False

        Try
            ' rescueID comes from g_rescueID, not from diaryEntry. dateEntered keeps its time, but
            ' diaryRecordDate is stored as date only.
            sql = "INSERT INTO diary_Table(rescueID, rescueAcronym, dateEntered, enteredBy, animalID, diaryRecordDate, notes) " &
                    "VALUES (" & g_rescueID & " , " &
                    CommonHelper.sqlStr(diaryEntry.rescueAcronym) & " , " &
                    CommonHelper.sqlStr(diaryEntry.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                    CommonHelper.sqlStr(diaryEntry.enteredBy) & " , " &
                    diaryEntry.animalID & " , " &
                    CommonHelper.sqlStr(diaryEntry.diaryRecordDate.ToString("yyyy-MM-dd")) & " , " &
                    CommonHelper.sqlStr(diaryEntry.notes) & ")"

            ' blnResult stays False if anything above throws.
            blnResult = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
                Call CommonHelper.WriteErrorLog("Error occurred: diaryDB.AddDiaryRecord: " & ex.Message & " : " & ex.StackTrace &
                                      Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' update the diary record related to the id held in g_recordID using new data held in the current DataSet
    ''' </summary>
    ''' <param name="diaryEntry"></param>
    ''' <returns>true on a successful update. false on failed update</returns>
    ''' <remarks></remarks>
    Function UpdateTheDiaryRecord(ByVal diaryEntry As cDiary, ByVal g_recordID As Integer) As Boolean
        ' This runs before the Try, so an exception here reaches the caller.
        Call CommonHelper.cultureSpecificDateFormat("USA")
        Dim sql As String = String.Empty
        Dim blnResult As Boolean = False

        Try
            'note diaryRecordDate is held in varchar and not in date format which is why these are slightly different
            sql = "UPDATE diary_Table SET" &
                    " diaryRecordDate = " & CommonHelper.sqlStr(diaryEntry.diaryRecordDate.ToString("yyyy-MM-dd")) & " , " &
                    " notes = " & CommonHelper.sqlStr(diaryEntry.notes) &
                    " WHERE [ID] = " & g_recordID

            blnResult = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred: diaryDB.UpdateDiaryRecord: " & ex.Message & " : " & ex.StackTrace &
                                  Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' delete a selected diary record
    ''' </summary>
    ''' <param name="s_recordID"></param>
    ''' <returns>true on success false otherwise</returns>
    ''' <remarks></remarks>
    Function DeleteDiaryRecord(ByVal s_recordID As Integer) As Boolean
        Dim sql As String = String.Empty
        Dim blnResult As Boolean = False

        Try
            sql = "DELETE from diary_Table" &
                    " WHERE ID = " & s_recordID

            blnResult = DataAccess.ExecuteNonQuery(sql, "")

        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred: diaryDB.DeleteDiaryRecord: " & ex.Message & " : " & ex.StackTrace &
                                  Environment.NewLine & sql & " : " & g_connShelterConnectionString)
        End Try

        ' Assigning to the function name sets the return value. It is False when the delete threw.
        DeleteDiaryRecord = blnResult
    End Function

End Module
