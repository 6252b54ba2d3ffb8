' Reads and writes rows of acquisitionWays_Table by building SQL text through concatenation and
' passing it to ExecuteNonQuery or ExecuteDataSet. Every statement except the update is limited to
' the current rescue through the global g_rescueID. Delete and update pick their target row from
' the global g_recordID, so a caller must set it before calling them, while GetAcquisitionWayByID
' takes the ID as an argument. A False result from a write shows an error dialog, while an
' exception is written to the error log with the SQL text and the method returns its default of
' False or Nothing.
Imports System.Data.SQLite
Module acquisitionWaysDB

    '----------------------------------------------------------------------------------------------------
    ' <method name="AddNewAcquisitionWay" level="public">
    ' <summary>
    ' Add new acquisition way 
    ' </summary>
    ' <returns></returns>
    ' <remarks></remarks>
    ' </method>
    '-----------------------------------------------------------------------------------------------------
    Public Function AddNewAcquisitionWay(acquisitionWay As cAcquisitionWay) As Boolean

        ' sql is declared outside the Try so the Catch block can log the statement that failed,
        ' and result starts False so an exception returns False.
        Dim sql As String = String.Empty
        Dim result As Boolean = False

        Try

            CommonHelper.cultureSpecificDateFormat("USA")

            ' rescueID comes from g_rescueID rather than from the object and is written unquoted
            ' as a number, while the text columns go through sqlStr; the date pattern gives
            ' zero-padded 24-hour text that sorts in time order as a string.
            sql = "INSERT into acquisitionWays_Table(rescueID, rescueAcronym, dateEntered, enteredBy, acquisitionWay)VALUES(" &
                  g_rescueID & " , " &
                  sqlStr(acquisitionWay.rescueAcronym) & " , " &
                  sqlStr(acquisitionWay.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                  sqlStr(acquisitionWay.enteredBy) & " , " &
                  sqlStr(acquisitionWay.acquisitionWay) & ")"

            result = ExecuteNonQuery(sql, "")

            ' Only a False return from ExecuteNonQuery shows this dialog; an exception skips it
            ' and is only logged.
            If result = False Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            End If

            Return result

        Catch ex As Exception
            WriteErrorLog("Error occurred: acquisitionWaysDB.AddNewAcquisitionWay: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return result
        End Try

    End Function

    '----------------------------------------------------------------------------------------------------
    ' <method name="DeleteAcquisitionWay" level="public">
    ' <summary>
    ' Delete acquisition way 
    ' </summary>
    ' <returns></returns>
    ' <remarks></remarks>
    ' </method>
    '-----------------------------------------------------------------------------------------------------
    Public Function DeleteAcquisitionWay() As Boolean

        Dim sql As String = String.Empty
        Dim result As Boolean = False

        Try
            ' The row must match both g_recordID and g_rescueID, so an ID belonging to another
            ' rescue deletes nothing.
            sql = "DELETE from acquisitionWays_Table WHERE acquisitionWays_Table.ID = " & g_recordID & " AND rescueID = " & g_rescueID
            result = ExecuteNonQuery(sql, "")
            If result = False Then
                MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                Return result
            Else
                ' g_message is set only on success, leaving any earlier message in place after a
                ' failure.
                g_message = "Acquisition Way Deleted"
                Return result
            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred: acquisitionWaysDB.DeleteAcquisitionWay: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return result
        End Try

    End Function

    '----------------------------------------------------------------------------------------------------
    ' <method name="GetAcquisitionWays" level="public">
    ' <summary>
    ' Get acquisition ways
    ' </summary>
    ' <returns></returns>
    ' <remarks></remarks>
    ' </method>
    '-----------------------------------------------------------------------------------------------------
    Public Function GetAcquisitionWays(dtAcquisitionWays As Object) As DataSet

        ' Starting at Nothing means a caller gets Nothing back after an exception and must check
        ' for it before use.
        Dim dsAcquisitionWays As DataSet = Nothing
        Dim sql As String = String.Empty

        Try

            sql = "SELECT ID, acquisitionWay FROM acquisitionWays_Table WHERE acquisitionWays_Table.rescueID = " & g_rescueID
            ' The Object argument is converted with CStr; a value that cannot be converted throws
            ' inside the Try and yields Nothing.
            dsAcquisitionWays = ExecuteDataSet(sql, CStr(dtAcquisitionWays), "")
            Return dsAcquisitionWays

        Catch ex As Exception
            WriteErrorLog("Error occurred: acquisitionWaysDB.GetAcquisitionWays: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return dsAcquisitionWays
        End Try

    End Function
    '----------------------------------------------------------------------------------------------------
    ' <method name="GetAcquisitionWayByID" level="public">
    ' <summary>
    ' Get acquisition way by ID
    ' </summary>
    ' <returns></returns>
    ' <remarks></remarks>
    ' </method>
    '-----------------------------------------------------------------------------------------------------
    Public Function GetAcquisitionWayByID(dtAcquisitionWays As String, s_recordID As Integer) As DataSet

        Dim dsAcquisitionWays As DataSet = Nothing
        Dim sql As String = String.Empty

        Try


            ' Unlike delete and update, the ID comes from the parameter, and the rescue filter
            ' still applies, so an ID from another rescue matches no rows.
            sql = "SELECT ID, acquisitionWay FROM acquisitionWays_Table WHERE acquisitionWays_Table.rescueID = " & g_rescueID & " AND ID = " & s_recordID

            dsAcquisitionWays = ExecuteDataSet(sql, dtAcquisitionWays, "")
            Return dsAcquisitionWays

        Catch ex As Exception
            WriteErrorLog("Error occurred: acquisitionWaysDB.GetAcquisitionWayByID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return dsAcquisitionWays
        End Try

    End Function

    '----------------------------------------------------------------------------------------------------
    ' <method name="UpdateAcquisitionWay" level="public">
    ' <summary>
    ' Update acquisition way 
    ' </summary>
    ' <returns></returns>
    ' <remarks></remarks>
    ' </method>
    '-----------------------------------------------------------------------------------------------------
    Public Function UpdateAcquisitionWay(acquisitionWay As cAcquisitionWay) As Boolean

        Dim result As Boolean = False
        Dim sql As String = String.Empty

        ' This call sits outside the Try, so an exception from it reaches the caller instead of
        ' the error log.
        CommonHelper.cultureSpecificDateFormat("USA")

        Try
            ' Only the acquisitionWay column changes, and the WHERE clause uses g_recordID alone
            ' without a rescueID condition.
            sql = "UPDATE acquisitionWays_Table SET acquisitionWay = " & sqlStr(acquisitionWay.acquisitionWay) & " WHERE ID = " & g_recordID

            result = ExecuteNonQuery(sql, "")
            If result = False Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            End If

            Return result

        Catch ex As Exception
            WriteErrorLog("Error occurred: acquisitionWaysDB.UpdateAcquisitionWay: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return result
        End Try

    End Function


End Module
