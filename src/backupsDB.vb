' Records database backups in backups_Table: inserting a record, listing the current user's
' records, reading, annotating or deleting one record, and writing a backup file. Single-record
' operations take their target from the global g_recordID, so it must point at the chosen row
' first. The record methods build one SQL string, run it through ExecuteNonQuery or
' ExecuteDataSet, log any exception together with the query text, and return False or Nothing
' instead of throwing.
Imports System.Data.SQLite
Imports System.Windows.Forms

Module backupsDB

    Public Function insertBackup(backup As cBackup) As Boolean

        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try

            ' The rescue ID and acronym come from the globals g_rescueID and g_rescueAcronym, not
            ' from the backup object, so the record is always filed under the rescue currently
            ' loaded.
            query = "INSERT into backups_Table(rescueID, " &
                "rescueAcronym, " &
                "dateEntered, " &
                "enteredBy, " &
                "backupFolderOrDatabase, " &
                "backupPath, " &
                "backupFileName, " &
                "notes) VALUES (" & g_rescueID _
                & " , " & sqlStr(g_rescueAcronym) _
                & " , " & sqlStr(backup.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) _
                & " , " & sqlStr(backup.enteredBy) _
                & " , " & sqlStr(backup.backupFolderOrDatabase) _
                & " , " & sqlStr(backup.backupPath) _
                & " , " & sqlStr(backup.backupFileName) _
                & " , " & sqlStr(backup.backupNotes) _
                & ")"

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: backupsDB.insertBackup: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return result

    End Function

    Public Function deleteBackup() As Boolean
        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try

            ' Matches on ID only; no rescue check is applied here.
            query = "DELETE from backups_Table " &
            "WHERE ID = " & g_recordID
            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: backupsDB.deleteBackup: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return result
    End Function

    Public Function getBackupData(dtBackups As String) As DataSet
        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Filters by the user who entered the record rather than by rescue. Descending ID
            ' order puts the newest record first.
            query = "SELECT backups_Table.* FROM backups_Table " &
                " WHERE backups_Table.enteredBy = " & sqlStr(g_userID) &
                " ORDER BY backups_Table.ID DESC"

            ds = ExecuteDataSet(query, dtBackups)

        Catch ex As Exception
            WriteErrorLog("Error occurred: backupsDB.getBackupData: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function


    Public Function UpdateBackup(backup As cBackup) As Boolean

        Dim query As String = String.Empty

        Dim result As Boolean = Nothing

        Try

            ' Only the notes column changes; the path, file name and entry details stay as
            ' inserted.
            query = "UPDATE backups_Table SET " &
                    "notes = " & sqlStr(backup.backupNotes) &
                    " WHERE ID = " & g_recordID

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: backupsDB.UpdateBackup: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return result

    End Function

    Public Sub getBackupFileFromDatabase(backUpDestination As String, backFileName As String)

        ' The destination is joined straight to the file name without adding a separator, so it
        ' must already end with one. For example, "backups\" and "shelter" give
        ' "backups\shelter.bak". This method has no Try block, so any exception reaches the
        ' caller.
        backUpDestination = backUpDestination & backFileName & ".bak"
        Dim query = "BACKUP DATABASE TESTDB TO DISK = N'" & backUpDestination.Replace("'", "''") & "' WITH COPY_ONLY"

        ExecuteNonQuery(query)

    End Sub

    Public Sub restoreBackupFileInDatabase(backUpDestination As String, backFileName As String)

    End Sub


    Public Function getSingleBackupInfo(dtBackup As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Reads every column of the row whose ID is g_recordID into a table named by dtBackup.
            query = "SELECT * FROM backups_Table WHERE backups_Table.ID = " & g_recordID

            ds = ExecuteDataSet(query, dtBackup)

        Catch ex As Exception
            WriteErrorLog("Error occurred: backupsDB.getSingleBackupInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

End Module
