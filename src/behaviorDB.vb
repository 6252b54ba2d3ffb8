' Manages behaviors at two levels. The first is a per-rescue catalog in behaviors_Table, grouped
' by species through its animal column. The second is a set of per-animal rows in
' animalBehaviors_Table that link an animalID to a catalog behaviorID with a yes/no answer and
' notes. Catalog reads filter on g_rescueID, and the catalog update and delete target the global
' g_recordID; link-table reads and deletes take their IDs as arguments. Exceptions are logged with
' the query text and turned into a Nothing data set or a False result. The three catalog write
' methods also show a message box when their result is False.
Imports System.Data.SQLite
Imports System.Windows.Forms

Module behaviorDB

    Public Function addNewBehavior(behavior As cBehavior) As Boolean

        cultureSpecificDateFormat("USA")


        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try

            ' The rescue ID is read from the behavior object itself, not from g_rescueID, so the
            ' caller must fill it in before saving.
            query = "INSERT into behaviors_Table(rescueID, " &
                "rescueAcronym, " &
                "dateEntered, " &
                "enteredBy, " &
                "animal, " &
                "behavior)" &
                "VALUES(" & behavior.rescueID _
                & " , " & sqlStr(behavior.rescueAcronym) _
                & " , " & sqlStr(behavior.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) _
                & " , " & sqlStr(behavior.enteredBy) _
                & " , " & sqlStr(behavior.animal) _
                & " , " & sqlStr(behavior.behavior) _
                & ")"

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.addNewBehavior: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        ' The box appears both when the Try block threw and when ExecuteNonQuery returned False.
        If Not result Then MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)

        Return result

    End Function

    Public Function UpdateBehavior(behavior As cBehavior) As Boolean

        cultureSpecificDateFormat("USA")

        Dim query As String = String.Empty

        Dim result As Boolean = Nothing

        Try

            ' Only the behavior text changes, and the match is on ID alone; the species and rescue
            ' stay as inserted.
            query = "UPDATE behaviors_Table SET " &
                    "behavior = " & sqlStr(behavior.behavior) &
                    " WHERE ID = " & g_recordID

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.UpdateBehavior: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        If Not result Then MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)

        Return result
    End Function

    Public Function deleteBehavior() As Boolean

        Dim query As String = String.Empty

        Dim result As Boolean = Nothing

        Try

            ' The row must also belong to the current rescue. Link rows in animalBehaviors_Table
            ' that point at this behavior are left alone; DeleteAnimalBehaviors removes those.
            query = "DELETE from behaviors_Table WHERE behaviors_Table.ID = " & g_recordID &
                " AND rescueID = " & g_rescueID

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.deleteBehavior: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        If Not result Then
            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
            Return result
        Else
            ' On success the confirmation text is stored in the shared g_message; nothing is
            ' displayed here.
            g_message = "Behavior deleted"
        End If

        Return result

    End Function

    Public Function DeleteAnimalBehavior(s_recordId As Long) As Boolean

        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try
            ' Removes one link row, chosen by its own ID rather than by animal or behavior.
            query = String.Format("DELETE from animalBehaviors_Table WHERE ID = {0}", s_recordId)

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.DeleteAnimalBehavior: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return result
    End Function

    Public Function DeleteAnimalBehaviors(behaviorId As Integer) As Boolean
        Dim query As String = String.Empty
        Dim result As Boolean = Nothing
        Try
            ' Removes every link row that points at one catalog behavior, across all animals,
            ' since no animal or rescue filter is applied.
            query = String.Format("DELETE from animalBehaviors_Table WHERE behaviorID = {0}", behaviorId)

            result = ExecuteNonQuery(query)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.DeleteAnimalBehaviors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return result
    End Function

    Public Function GetBehaviorsForAnAnimal(dtSingleAnimalBehaviors As String, s_animalId As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try
            ' Reads one animal's link rows, sorted by the behavior text stored on each link row.
            ' The returned ID is the link row's own, and behaviorID points back to the catalog.
            query = "SELECT ID, behaviorID, behavior, yesOrNo, notes FROM animalBehaviors_Table " &
                "WHERE animalBehaviors_Table.animalID = " & s_animalId &
                " ORDER by behavior"

            ds = ExecuteDataSet(query, dtSingleAnimalBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehaviorsForAnAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function

    ''' <summary>
    ''' This overload takes a species string and returns that species' catalog behaviors in ID
    ''' order. The Integer overload further down reads a link row instead, so the type of the second
    ''' argument decides which query runs.
    ''' </summary>
    Public Function GetAnimalBehaviors(dtBehaviors As String, S_AnimalPlural As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            query = "SELECT ID, behavior FROM behaviors_Table " &
                    "WHERE animal = " & sqlStr(S_AnimalPlural) &
                    " AND rescueID = " & g_rescueID &
                    " ORDER BY ID"

            ds = ExecuteDataSet(query, dtBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetAnimalBehaviors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

    Public Function GetBehaviorsByAnimalSpecificColumnsBehaviorId(dtAnimalBehaviors As String,
                                                                  S_AnimalPlural As String, s_behaviorIds As String) As DataSet

        Dim query As String = String.Empty
        Dim s_excludeIds As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            query = "SELECT ID, behavior FROM behaviors_Table " &
                    "WHERE animal = " & sqlStr(S_AnimalPlural) &
                    " AND rescueID = " & g_rescueID

            ' An empty or Nothing list produces NOT IN ( '' ), which matches no numeric ID, so
            ' every catalog behavior for the species is kept.
            If String.IsNullOrEmpty(s_behaviorIds) Then
                s_excludeIds = " AND ID NOT IN ( '" & s_behaviorIds & "' )"
            Else
                ' A non-empty list is rewritten by ToIdList into bare numbers, so the result is
                ' the species' behaviors that are not already in the list.
                s_excludeIds = " AND ID NOT IN ( " & ToIdList(s_behaviorIds) & " )"
            End If

            Dim s_appendQuery As String = " ORDER BY ID"
            query = query & s_excludeIds & s_appendQuery

            ds = ExecuteDataSet(query, dtAnimalBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehaviorsByAnimalSpecificColumnsBehaviorId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Turns a comma-separated ID string into a numeric list for an IN clause. For example, " 3,
    ''' '7',-2" splits into parts that trim to 3, 7 and -2, which come back as "3, 7, -2". Each part
    ''' may carry spaces, single quotes and a leading sign. Anything else, such as an empty part
    ''' from ",,", a decimal point or a value beyond Long, makes Long.Parse throw; the caller's Try
    ''' block logs this and returns Nothing.
    ''' </summary>
    Private Function ToIdList(ids As String) As String
        Dim parts As String() = ids.Split(","c)
        For i As Integer = 0 To parts.Length - 1
            ' Parsing and reformatting with the invariant culture means each element written back
            ' holds only digits and an optional minus sign.
            parts(i) = Long.Parse(parts(i).Trim().Trim("'"c).Trim(),
                                  System.Globalization.NumberStyles.AllowLeadingSign,
                                  System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        Return String.Join(", ", parts)
    End Function

    Public Function GetLimitedBehaviorsByAnimalSpecificColumns(dtAnimalBehaviors As String,
                                                               S_AnimalPlural As String, animalId As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' The inner join returns only behaviors that this animal has a link row for. Each row
            ' gives the catalog text (behavior), the text saved on the link (animalBehavior), the
            ' answer and the notes. The rescue filter is applied to the catalog side.
            query = "SELECT behaviors_Table.ID, behaviors_Table.behavior, animalBehaviors_Table.behavior As animalBehavior, animalBehaviors_Table.yesOrNO, animalBehaviors_Table.notes FROM animalBehaviors_Table " &
                        "INNER JOIN behaviors_Table ON animalBehaviors_Table.behaviorID = behaviors_Table.ID " &
                        "WHERE animal = " & sqlStr(S_AnimalPlural) &
                        " AND behaviors_Table.rescueID = " & g_rescueID &
                        " AND animalBehaviors_Table.animalID = " & animalId &
                        " ORDER BY behaviors_Table.ID"

            ds = ExecuteDataSet(query, dtAnimalBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetLimitedBehaviorsByAnimalSpecificColumns: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function


    Public Function GetBehavior(dtBehavior As String, s_behaviorId As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Reads one link row by its own ID; GetAnimalBehaviors with an Integer argument runs
            ' the same query.
            query = "SELECT * FROM animalBehaviors_Table " &
                "WHERE ID = " & s_behaviorId

            ds = ExecuteDataSet(query, dtBehavior)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehavior: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function

    Public Function GetBehaviorsByRescueId(dtBehaviors As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Lists the rescue's whole catalog, grouped by species and then alphabetical within
            ' each species.
            query = "SELECT ID, animal, behavior FROM behaviors_Table " &
                    "WHERE rescueID = " & g_rescueID &
                    " ORDER by animal, behavior"

            ds = ExecuteDataSet(query, dtBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehaviorsByRescueId: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

    Public Function GetBehaviorsById(dtBehaviors As String, s_behaviorId As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' ID is the catalog key, so at most one row comes back, and only when it belongs to
            ' the current rescue.
            query = "SELECT ID, animal, behavior FROM behaviors_Table " &
                    "WHERE rescueID = " & g_rescueID &
                    " AND ID = " & s_behaviorId &
                    " ORDER by animal, behavior"

            ds = ExecuteDataSet(query, dtBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehaviorsById: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

    Public Function GetAnimalBehaviors(dtBehaviors As String, s_behaviorId As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            query = "SELECT * FROM animalBehaviors_Table " &
                "WHERE ID = " & s_behaviorId

            ds = ExecuteDataSet(query, dtBehaviors)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetAnimalBehaviors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try

        Return ds
    End Function

    Public Function GetAnimalBehaviorsInfo(m_animalPlural As String, dtBehaviour As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing
        Try

            ' Uses the same filter as the string overload of GetAnimalBehaviors, but sorts
            ' alphabetically, and takes the species as the first argument and the table name
            ' second.
            query = "SELECT ID, behavior FROM behaviors_Table " &
                            "WHERE animal = " & sqlStr(m_animalPlural) &
                            " AND rescueID = " & g_rescueID &
                            " ORDER BY behavior"

            ds = ExecuteDataSet(query, dtBehaviour)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetAnimalBehaviorsInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function

    Public Function dupExists(animalId As Integer, behaviorId As Integer, dtBehaviour As String) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing

        Try

            ' Looks for an existing link between this animal and this behavior; a returned table
            ' with any row means the pair is already recorded.
            query = "SELECT * FROM animalBehaviors_Table WHERE animalID = " & sqlStr(animalId) & " AND behaviorID = " & sqlStr(behaviorId)

            ds = ExecuteDataSet(query, dtBehaviour)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.dupExists: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function

    Public Function GetBehaviorStructure(dtbehavior As String, s_behaviorId As Long, s_animalPointer As Integer) As DataSet

        Dim query As String = String.Empty
        Dim ds As DataSet = Nothing
        Try
            ' Selects the answer and notes by the pair of catalog behaviorID and animalID rather
            ' than by link row ID; if several links share the pair, all of them come back.
            query = "SELECT yesOrNo, notes FROM animalBehaviors_Table WHERE behaviorID = " & s_behaviorId & " AND animalID = " & s_animalPointer

            ds = ExecuteDataSet(query, dtbehavior)

        Catch ex As Exception
            WriteErrorLog("Error occurred: behaviorDB.GetBehaviorStructure: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & query & " : " & g_connShelterConnectionString)

        End Try
        Return ds
    End Function

End Module
