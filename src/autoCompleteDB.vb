' Keeps each rescue's list of city entries (abbreviation, city, state, zip) in autoComplete_Table.
' List reads filter on the global g_rescueID. The single-record read, update and delete act on
' whatever ID is in the global g_recordID, so the caller must set it before calling them. Every
' query is built as one SQL string and run through ExecuteDataSet or ExecuteNonQuery. When a Try
' block catches an exception, it logs the query text and the method returns Nothing or False
' instead of throwing.
Imports System.Data.SQLite
Imports System.Windows.Forms

Module autoCompleteDB

    Public Function GetCities(dtCities As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Rows go into a table named by dtCities, ordered by abbreviation rather than by city
            ' name.
            query = "SELECT ID, cityAbbrev, city, state, zip FROM autoComplete_Table " &
                    "WHERE rescueID = " & g_rescueID & " ORDER BY cityAbbrev"

            ds = ExecuteDataSet(query, dtCities)

        Catch ex As Exception
            WriteErrorLog("Error occurred: autoCompleteDB.GetCities: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds

    End Function
    Public Function getCityRec(dtCity As String) As DataSet
        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Both rescueID and ID must match, so a g_recordID from another rescue yields an empty
            ' table instead of that row.
            query = "SELECT * FROM autoComplete_Table WHERE rescueID = " & g_rescueID & " AND ID = " & g_recordID
            ds = ExecuteDataSet(query, dtCity)

        Catch ex As Exception
            WriteErrorLog("Error occurred: autoCompleteDB.getCityRec: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)
        End Try

        Return ds

    End Function


    Public Sub GetLastRecordEntered(dtCity As String)

        ' Descending ID order puts the newest entry for this rescue in row 0. This read has no Try
        ' block, so the rescue must already have at least one entry when it is called.
        Dim query As String = "SELECT ID FROM autoComplete_Table WHERE rescueID = " & g_rescueID & " ORDER BY ID DESC"

        Dim ds As DataSet = ExecuteDataSet(query, dtCity)

        ' The ID is appended to the shared g_recordIDs list, not written to g_recordID, so callers
        ' must read it from that list.
        g_recordIDs.Add(ds.Tables(dtCity).Rows(0).Item("ID"))
    End Sub

    Public Function AddCityRec(ByVal cityRec As cAutoComplete) As Boolean
        Dim query As String = String.Empty
        ' A Boolean set to Nothing starts as False, so if the Try block throws, the method returns
        ' False.
        Dim result As Boolean = Nothing
        Try
            ' rescueID comes from g_rescueID, while the acronym and the other fields come from
            ' cityRec. dateEntered is written as year-month-day hour:minute:second text, so stored
            ' values sort in time order.
            query = "INSERT INTO autoComplete_Table(rescueID, rescueAcronym, dateEntered, enteredBy, " &
                    "cityAbbrev, city, state, zip) " &
                "VALUES (" & g_rescueID _
                & " , " & sqlStr(cityRec.rescueAcronym) _
                & " , " & sqlStr(cityRec.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) _
                & " , " & sqlStr(cityRec.enteredBy) _
                & " , " & sqlStr(cityRec.cityAbbrev) _
                & " , " & sqlStr(cityRec.city) _
                & " , " & sqlStr(cityRec.state) _
                & " , " & sqlStr(cityRec.zip) _
                & ")"

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: autoCompleteDB.AddCityRec: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return result
    End Function

    ''' <summary>
    ''' Targets g_recordID, like getCityRec and DeleteCityRec. Only the four address fields change.
    ''' Rescue, entry date and author stay as inserted.
    ''' </summary>
    Public Function updateCityRec(ByVal cityRec As cAutoComplete) As Boolean
        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try
            ' The WHERE clause matches on ID alone, unlike DeleteCityRec, which also requires the
            ' current rescue.
            query = "UPDATE autoComplete_Table SET " &
    "cityAbbrev = " & sqlStr(cityRec.cityAbbrev) & " , " &
    " city = " & sqlStr(cityRec.city) & " , " &
    " state = " & sqlStr(cityRec.state) & " , " &
    " zip = " & sqlStr(cityRec.zip) &
    " WHERE ID = " & g_recordID

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: autoCompleteDB.updateCityRec: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return result
    End Function

    Public Function DeleteCityRec() As Boolean

        Dim query As String = String.Empty

        Dim result As Boolean = Nothing

        Try

            ' Deletes at most the one row whose ID is g_recordID, and only when that row belongs
            ' to the current rescue; otherwise nothing is removed.
            query = "DELETE From autoComplete_Table WHERE rescueID = " & g_rescueID &
                " AND ID = " & g_recordID

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: autoCompleteDB.DeleteCityRec: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return result

    End Function

End Module
