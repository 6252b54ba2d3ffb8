''' <summary>
''' Runs SQL against SQLite databases, opening a new connection for each call and using the global
''' g_connShelterConnectionString whenever no connection string is passed. Query methods return a
''' DataSet, DataTable, scalar or reader. Command methods run raw or parameterized statements, and
''' the Hashtable-driven InsertRecord and UpdateRecord build their own INSERT and UPDATE text.
''' Except for ExecuteReader, each method that opens a connection catches every exception, writes it
''' to CommonHelper.WriteErrorLog and returns Nothing or False instead of throwing. InsertRecord,
''' UpdateRecord and DeleteRecord leave their new ID, affected-row count or built SQL in shared
''' fields that the next such call overwrites, so callers read them right after the call.
''' </summary>
Public Class DataAccess
    ''' <summary>
    ''' Row ID read back by InsertRecord. InsertRecord replaces it only when the value it reads back
    ''' is numeric, so a failed insert leaves the earlier ID in place.
    ''' </summary>
    Shared _intNewID As Integer = 0
    ''' <summary>
    ''' Row count from the latest UpdateRecord or DeleteRecord that reached ExecuteNonQuery. A call
    ''' that fails earlier, or is skipped, keeps the previous count.
    ''' </summary>
    Shared _intRowsAffected As Integer = 0
    ''' <summary>
    ''' Statement text last built by InsertRecord or UpdateRecord, followed by a text form of its
    ''' values, kept for inspection after the call.
    ''' </summary>
    Shared _sqlStatement As String = String.Empty

    ''' <summary>
    ''' The setter lets a caller clear the value before an insert, so an ID left over from an
    ''' earlier call can be told apart from a new one.
    ''' </summary>
    Public Shared Property newID() As Integer
        Get
            Return _intNewID
        End Get
        Set(ByVal value As Integer)
            _intNewID = value
        End Set
    End Property

    Public Shared Property rowsAffected() As Integer
        Get
            Return _intRowsAffected
        End Get
        Set(ByVal value As Integer)
            _intRowsAffected = value
        End Set
    End Property

    Public Shared Property sqlStatement() As String
        Get
            Return _sqlStatement
        End Get
        Set(ByVal value As String)
            _sqlStatement = value
        End Set
    End Property


    ''' <summary>
    ''' Runs a caller-built command and returns every result set it yields in one DataSet. The
    ''' tables get the adapter's default names because no table name is given. On error the command
    ''' text is logged and Nothing is returned.
    ''' </summary>
    Shared Function ExecuteDataSet(ByVal cmd As SQLite.SQLiteCommand, Optional connString As String = "") As DataSet
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        ' An empty or missing connString selects the global connection string. Each connecting
        ' method here repeats this fallback.
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()
            ' Replaces any connection the command already carried, so the command runs only on
            ' this short-lived connection.
            cmd.Connection = cn

            Dim ds As New DataSet
            Dim da As New SQLite.SQLiteDataAdapter
            da.SelectCommand = cmd

            da.Fill(ds)
            cn.Close()
            Return ds
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteDataSet: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & cmd.CommandText)
            Return Nothing
        Finally
            ' Handles the failure path. When Open or Fill throws, the connection may still be
            ' open, so it is closed if needed and always disposed.
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the command from raw SQL and loads the result under tableName, so callers can reach
    ''' it as ds.Tables(tableName).
    ''' </summary>
    Shared Function ExecuteDataSet(ByVal sql As String, ByVal tableName As String, Optional connString As String = "") As DataSet
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand
            cmd.Connection = cn
            cmd.CommandText = sql

            Dim ds As New DataSet
            Dim da As New SQLite.SQLiteDataAdapter
            da.SelectCommand = cmd

            da.Fill(ds, tableName)
            cn.Close()
            Return ds
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  DataAccess.ExecuteDataSet: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
            Return Nothing
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Fills one DataTable from a caller's command. DataAdapter.Fill with a DataTable loads only
    ''' the first result set.
    ''' </summary>
    Shared Function ExecuteDataTable(ByVal cmd As SQLite.SQLiteCommand, Optional connString As String = "") As DataTable
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()
            cmd.Connection = cn

            Dim dt As New DataTable
            Dim da As New SQLite.SQLiteDataAdapter
            da.SelectCommand = cmd

            da.Fill(dt)
            cn.Close()
            Return dt
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteDataTable: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & cmd.CommandText)
            Return Nothing
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Text-SQL overload. The returned table is named "dt", and the result is Nothing after an
    ''' error, so callers test for Nothing before reading Rows.
    ''' </summary>
    Shared Function ExecuteDataTable(ByVal sql As String, Optional connString As String = "") As DataTable
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql

            Dim dt As New DataTable("dt")
            Dim da As New SQLite.SQLiteDataAdapter
            da.SelectCommand = cmd

            da.Fill(dt)
            cn.Close()
            Return dt
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteDataTable: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            Return Nothing
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs raw SQL for its side effect. True means only that no exception occurred, because the
    ''' affected-row count is discarded.
    ''' </summary>
    Shared Function ExecuteNonQuery(ByVal sql As String, Optional connString As String = "") As Boolean
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand
            cmd.Connection = cn
            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            cn.Close()
            Return True
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteNonQuery: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Binds each artifact field as a named parameter and then runs the caller's SQL, whose
    ''' placeholders must use these exact names.
    ''' </summary>
    Shared Function ExecuteNonQuerySql(ByVal sql As String, artifact As cArtifact, Optional connString As String = "") As Boolean
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand

            ' The rescue ID comes from the global g_rescueID, not from the artifact.
            cmd.Parameters.Add("@rescueID", DbType.Int32).Value = g_rescueID
            cmd.Parameters.Add("@rescueAcronym", DbType.String).Value = artifact.rescueAcronym
            ' Dates are bound as text in year-month-day order with a 24-hour clock.
            cmd.Parameters.Add("@dateEntered", DbType.DateTime).Value = artifact.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")
            cmd.Parameters.Add("@enteredBy", DbType.String).Value = artifact.enteredBy
            cmd.Parameters.Add("@lastModifiedDate", DbType.DateTime).Value = artifact.lastModifiedDate.ToString("yyyy-MM-dd HH:mm:ss")
            cmd.Parameters.Add("@lastModifiedBy", DbType.String).Value = artifact.lastModifiedBy
            cmd.Parameters.Add("@source", DbType.String).Value = artifact.source
            cmd.Parameters.Add("@artifactEntity", DbType.String).Value = artifact.artifactEntity
            cmd.Parameters.Add("@fileName", DbType.String).Value = artifact.fileName
            cmd.Parameters.Add("@fileExtension", DbType.String).Value = artifact.fileExtension
            ' The format keeps only the day, so any time part of the artifact date is dropped.
            cmd.Parameters.Add("@artifactDate", DbType.Date).Value = artifact.artifactDate.ToString("yyyy-MM-dd")
            cmd.Parameters.Add("@personID", DbType.Int32).Value = artifact.personID
            cmd.Parameters.Add("@animalID", DbType.Int32).Value = artifact.animalID
            cmd.Parameters.Add("@eventID", DbType.Int32).Value = artifact.eventID
            cmd.Parameters.Add("@resqID", DbType.Int32).Value = artifact.resqID
            cmd.Parameters.Add("@artifactType", DbType.String).Value = artifact.artifactType
            cmd.Parameters.Add("@publicityRank", DbType.Int32).Value = artifact.publicityRank
            cmd.Parameters.Add("@title", DbType.String).Value = artifact.title
            cmd.Parameters.Add("@link", DbType.String).Value = artifact.link
            cmd.Parameters.Add("@notes", DbType.String).Value = artifact.notes
            ' Image and document bytes are bound as binary values.
            cmd.Parameters.Add("@image500", DbType.Binary).Value = artifact.image500
            cmd.Parameters.Add("@imageThumbnail", DbType.Binary).Value = artifact.imageThumbnail
            cmd.Parameters.Add("@documents", DbType.Binary).Value = artifact.documents
            cmd.Parameters.Add("@sequenceNo", DbType.Int32).Value = artifact.sequenceNo

            cmd.Connection = cn
            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            cn.Close()
            Return True
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteNonQuerySql: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Update variant. It binds the same fields except rescue ID, entry date, entered-by and
    ''' sequence number, so the caller's SQL may reference only the parameters below and must carry
    ''' its own row condition.
    ''' </summary>
    Shared Function ExecuteNonQuerySqlUpdate(ByVal sql As String, artifact As cArtifact, Optional connString As String = "") As Boolean
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand

            cmd.Parameters.Add("@lastModifiedDate", DbType.DateTime).Value = artifact.lastModifiedDate.ToString("yyyy-MM-dd HH:mm:ss")
            cmd.Parameters.Add("@lastModifiedBy", DbType.String).Value = artifact.lastModifiedBy
            cmd.Parameters.Add("@source", DbType.String).Value = artifact.source
            cmd.Parameters.Add("@artifactEntity", DbType.String).Value = artifact.artifactEntity
            cmd.Parameters.Add("@fileName", DbType.String).Value = artifact.fileName
            cmd.Parameters.Add("@fileExtension", DbType.String).Value = artifact.fileExtension
            cmd.Parameters.Add("@artifactDate", DbType.Date).Value = artifact.artifactDate.ToString("yyyy-MM-dd")
            cmd.Parameters.Add("@personID", DbType.Int32).Value = artifact.personID
            cmd.Parameters.Add("@animalID", DbType.Int32).Value = artifact.animalID
            cmd.Parameters.Add("@eventID", DbType.Int32).Value = artifact.eventID
            cmd.Parameters.Add("@resqID", DbType.Int32).Value = artifact.resqID
            cmd.Parameters.Add("@artifactType", DbType.String).Value = artifact.artifactType
            cmd.Parameters.Add("@publicityRank", DbType.Int32).Value = artifact.publicityRank
            cmd.Parameters.Add("@title", DbType.String).Value = artifact.title
            cmd.Parameters.Add("@link", DbType.String).Value = artifact.link
            cmd.Parameters.Add("@notes", DbType.String).Value = artifact.notes
            cmd.Parameters.Add("@image500", DbType.Binary).Value = artifact.image500
            cmd.Parameters.Add("@imageThumbnail", DbType.Binary).Value = artifact.imageThumbnail
            cmd.Parameters.Add("@documents", DbType.Binary).Value = artifact.documents

            cmd.Connection = cn
            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            cn.Close()
            Return True
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteNonQuerySqlUpdate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql & " : " & g_connShelterConnectionString)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row. The result is Nothing when the query yields no
    ''' row and also Nothing after a logged error, so callers see both cases the same way.
    ''' </summary>
    Shared Function ExecuteScalar(ByVal sql As String, Optional connString As String = "") As Object
        Dim cn As New SQLite.SQLiteConnection()
        Dim result As Object = Nothing

        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()

            Dim cmd As New SQLite.SQLiteCommand
            cmd.Connection = cn
            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text

            result = cmd.ExecuteScalar()
            cn.Close()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteScalar: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sql)
            result = Nothing
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Command overload. It sets the command type to StoredProcedure before running, replacing any
    ''' type the caller set.
    ''' </summary>
    Shared Function ExecuteScalar(ByVal cmd As SQLite.SQLiteCommand, Optional connString As String = "") As Object
        Dim cn As New SQLite.SQLiteConnection()
        Dim result As Object = Nothing

        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()
            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure

            result = cmd.ExecuteScalar()
            cn.Close()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteScalar: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & cmd.CommandText)
            result = Nothing
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try

        Return result
    End Function


    ''' <summary>
    ''' The cmdType switch decides the command type. Left empty, it forces StoredProcedure; any
    ''' non-empty text, whatever it says, keeps the type already set on the command.
    ''' </summary>
    Shared Function ExecuteNonQuery(ByVal cmd As SQLite.SQLiteCommand, Optional connString As String = "", Optional cmdType As String = "") As Boolean
        Dim cn As New SQLite.SQLiteConnection
        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        cn.ConnectionString = db_connectString

        Try
            cn.Open()
            cmd.Connection = cn
            If String.IsNullOrEmpty(cmdType) Then cmd.CommandType = CommandType.StoredProcedure
            cmd.ExecuteNonQuery()
            cn.Close()
            Return True
        Catch ex1 As Exception
            CommonHelper.WriteErrorLog("Error occurred: DataAccess.ExecuteNonQuery: " & ex1.Message & " : " & ex1.StackTrace & Environment.NewLine & cmd.CommandText)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns a reader on a connection the caller owns. The connection is configured and opened
    ''' only when it is closed, so an already-open connection is used as it is and connString is
    ''' ignored. Errors are not caught here, and the caller must close the reader and the
    ''' connection.
    ''' </summary>
    Shared Function ExecuteReader(ByVal sql As String, ByVal cn As SQLite.SQLiteConnection, Optional connString As String = "") As SQLite.SQLiteDataReader
        Dim cmd As New SQLite.SQLiteCommand
        Dim db_connectString As String = connString
        If cn.State = ConnectionState.Closed Then
            If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
            cn.ConnectionString = db_connectString
            cn.Open()
        End If
        cmd.Connection = cn
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text

        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader()
        Return reader
    End Function

    Public Shared Function InsertRecord(ByVal dbTable As String, ByVal data As Hashtable, Optional connString As String = "", Optional returnNewID As Boolean = True) As Boolean
        Dim result As Boolean = False

        Dim strSQL As String = String.Empty
        Dim valueList As String = String.Empty
        Dim parmList As String = String.Empty
        Dim delim As String = String.Empty
        Dim crumbs As String = String.Empty

        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        Dim dbConnection As New SQLite.SQLiteConnection(db_connectString)
        Try

            Dim cmd As New SQLite.SQLiteCommand()
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbConnection

            ' The column list, placeholder list and parameters are built in one pass, so they stay
            ' aligned whatever order the Hashtable yields.
            For Each de As DictionaryEntry In data
                valueList += (delim & de.Key)
                parmList += (delim & "@" & de.Key)
                ' crumbs keeps each value as text for the log field, giving " v=Rex|, v=3|" for
                ' the example above.
                crumbs += (delim & " v=" & Convert.ToString(de.Value) & "|")
                delim = ","

                ' Nothing is bound as DBNull, so the column is written as SQL NULL.
                If de.Value Is Nothing Then
                    cmd.Parameters.AddWithValue("@" & de.Key, DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@" & de.Key, de.Value)
                End If
            Next

            strSQL += "INSERT INTO " & dbTable & " (" & valueList & ") "
            strSQL += "VALUES (" & parmList & ");"
            ' The SELECT runs in the same command on the same connection, so last_insert_rowid()
            ' refers to the row this insert created.
            If returnNewID Then strSQL += "SELECT last_insert_rowid();"
            _sqlStatement = strSQL & "; values: " & crumbs
            cmd.CommandText = strSQL

            ' The inner handler logs execution errors together with the built SQL. The outer
            ' Finally then releases the connection.
            Try
                dbConnection.Open()

                If returnNewID Then
                    Dim str As String = cmd.ExecuteScalar().ToString()

                    ' A non-numeric result leaves result False and keeps the earlier newID.
                    If IsNumeric(str) Then
                        _intNewID = Convert.ToInt32(str)
                        result = True
                    End If
                Else
                    Dim n As Integer = cmd.ExecuteNonQuery()
                    If n > 0 Then result = True
                End If

                dbConnection.Close()
            Catch ex2 As Exception
                CommonHelper.WriteErrorLog("Error occurred: DataAccess.InsertRecord: " & ex2.Message & " : " & ex2.StackTrace & Environment.NewLine & strSQL)
                result = False
            End Try

        Finally
            If dbConnection.State = ConnectionState.Open Then dbConnection.Close()
            dbConnection.Dispose()
        End Try

        Return result
    End Function

    Public Shared Function UpdateRecord(ByVal dbTable As String, ByVal data As Hashtable, ByVal conditions As String, Optional connString As String = "") As Boolean
        Dim result As Boolean = False

        Dim strSQL As String = String.Empty
        Dim delim As String = String.Empty
        Dim crumbs As String = String.Empty

        Dim db_connectString As String = connString
        If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
        Dim dbConnection As New SQLite.SQLiteConnection(db_connectString)
        Try
            Try

                Dim cmd As New SQLite.SQLiteCommand()
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbConnection

                strSQL += "UPDATE " & dbTable & " SET "

                ' An empty Hashtable leaves SET with no assignments. The statement then fails to
                ' run, the error is logged and False is returned.
                For Each de As DictionaryEntry In data
                    strSQL += (delim & de.Key & "=@" & de.Key)
                    crumbs += (delim & " v=" & Convert.ToString(de.Value) & "|")
                    delim = ","

                    If de.Value Is Nothing Then
                        cmd.Parameters.AddWithValue("@" & de.Key, DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("@" & de.Key, de.Value)
                    End If
                Next

                strSQL += " WHERE " & conditions
                _sqlStatement = strSQL & "; " & crumbs
                cmd.CommandText = strSQL

                dbConnection.Open()

                Dim n As Integer = cmd.ExecuteNonQuery()
                ' The count is stored before the True/False test. Zero matching rows gives False
                ' with a count of 0, while an exception gives False and leaves the count
                ' untouched.
                _intRowsAffected = n
                If n > 0 Then
                    result = True
                End If

                dbConnection.Close()
            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred: DataAccess.UpdateRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL)
                result = False
            End Try

        Finally
            If dbConnection.State = ConnectionState.Open Then dbConnection.Close()
            dbConnection.Dispose()
        End Try

        Return result
    End Function


    ''' <summary>
    ''' Deletes the rows matching conditions. An empty table name or empty condition returns False
    ''' at once without touching the database or rowsAffected, so a blank condition never reaches a
    ''' DELETE.
    ''' </summary>
    Public Shared Function DeleteRecord(ByVal dbTable As String, ByVal conditions As String, Optional connString As String = "") As Boolean
        Dim result As Boolean = False

        If Not String.IsNullOrEmpty(dbTable) And Not String.IsNullOrEmpty(conditions) Then
            Dim db_connectString As String = connString
            If String.IsNullOrEmpty(db_connectString) Then db_connectString = g_connShelterConnectionString
            Dim strSQL As String = String.Empty

            Dim dbConnection As New SQLite.SQLiteConnection(db_connectString)
            Try
                strSQL = "DELETE FROM " & dbTable & " WHERE " & conditions

                Dim cmd As New SQLite.SQLiteCommand
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbConnection
                cmd.CommandText = strSQL

                dbConnection.Open()
                Dim n As Integer = cmd.ExecuteNonQuery()
                _intRowsAffected = n
                If n > 0 Then
                    result = True
                End If
                dbConnection.Close()
            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred: DataAccess.DeleteRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL)
                result = False
            Finally
                If dbConnection.State = ConnectionState.Open Then dbConnection.Close()
                dbConnection.Dispose()
            End Try
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns the column as text. DBNull gives "", and any other value is parsed to an Integer and
    ''' converted back, so "007" becomes "7". A value that is not an integer makes Convert.ToInt32
    ''' throw to the caller.
    ''' </summary>
    Public Shared Function getInt32(ByVal row As IDataRecord, ByVal columnName As String) As String
        If row.Item(columnName) Is DBNull.Value Then Return ""
        Return Convert.ToInt32(row.Item(columnName).ToString())
    End Function

    ''' <summary>
    ''' Text form of any column, with DBNull mapped to "".
    ''' </summary>
    Public Shared Function getValue(ByVal row As IDataRecord, ByVal columnName As String) As String
        If row.Item(columnName) Is DBNull.Value Then Return ""
        Return row.Item(columnName).ToString()
    End Function

    ''' <summary>
    ''' Looks the column up by name. NULL gives String.Empty; otherwise GetString reads the stored
    ''' value.
    ''' </summary>
    Public Shared Function getString(ByVal row As IDataRecord, ByVal columnName As String) As String
        If Not IsDBNull(row.GetValue(row.GetOrdinal(columnName))) Then Return row.GetString(row.GetOrdinal(columnName))
        Return String.Empty
    End Function

    ''' <summary>
    ''' NULL maps to 0.0.
    ''' </summary>
    Public Shared Function getDouble(ByVal row As IDataRecord, ByVal columnName As String) As Double
        If Not IsDBNull(row.GetValue(row.GetOrdinal(columnName))) Then Return row.GetDouble(row.GetOrdinal(columnName))
        Return 0.0
    End Function

    ''' <summary>
    ''' Reads the column as a Decimal and converts it to Double on return, with NULL as 0.0.
    ''' </summary>
    Public Shared Function getDecimal(ByVal row As IDataRecord, ByVal columnName As String) As Double
        If Not IsDBNull(row.GetValue(row.GetOrdinal(columnName))) Then Return row.GetDecimal(row.GetOrdinal(columnName))
        Return 0.0
    End Function

    ''' <summary>
    ''' NULL maps to False, so a missing flag reads the same as a stored false.
    ''' </summary>
    Public Shared Function getBoolean(ByVal row As IDataRecord, ByVal columnName As String) As Boolean
        If Not IsDBNull(row.GetValue(row.GetOrdinal(columnName))) Then Return row.GetBoolean(row.GetOrdinal(columnName))
        Return False
    End Function

End Class
