' Reads and writes the artifacts table. Inserts and updates pass a cArtifact to shared execute
' helpers. Deletes remove rows by record, animal, person or event id. Readers build SELECT text
' and return a DataSet whose result table is named by the caller. Most readers limit rows to the
' current rescue through g_rescueID, and some also read g_animalID, so those globals must be set
' before the call. Each method wraps its query in a Try block that logs the failure and falls back
' to False, Nothing or 1, so callers must check the result rather than expect an exception.
Imports System.Data.SQLite
Module artifactsDB
    ''' <summary>
    ''' Returns False when the helper throws; otherwise passes on whatever ExecuteNonQuerySql
    ''' reports. The whole cArtifact goes to the helper along with SQL that has one @ placeholder
    ''' per column.
    ''' </summary>
    Public Function InsertArtifact(ByVal artifact As cArtifact) As Boolean
        ' Called before the command is built; the deletes, GetSequenceNoToAssign and the
        ' thumbnail, document and logo lookups do not make this call.
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try
            ' sequenceNo is written here so GetSequenceNoToAssign can number the next artifact.
            s_sql = "INSERT INTO artifacts_Table(rescueID, rescueAcronym, dateEntered, enteredBy, lastModifiedDate, lastModifiedBy, source, artifactEntity, fileName, fileExtension, artifactDate, personID, animalID, eventID, resqID, artifactType, publicityRank, title, link, notes,image500,imageThumbnail,documents,sequenceNo) VALUES (@rescueID,@rescueAcronym,@dateEntered,@enteredBy,@lastModifiedDate,@lastModifiedBy,@source,@artifactEntity,@fileName,@fileExtension,@artifactDate,@personID,@animalID,@eventID,@resqID,@artifactType,@publicityRank,@title,@link,@notes,@image500,@imageThumbnail,@documents,@sequenceNo)"
            result = ExecuteNonQuerySql(s_sql, artifact, "")
        Catch ex As Exception
            ' The log entry ends with the SQL text so a failed insert can be matched to its
            ' statement; the update and delete logs omit it.
            WriteErrorLog("Error occurred: artifactsDB.InsertArtifact: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_sql)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Rewrites the row whose ID equals s_recordId. rescueID, rescueAcronym, dateEntered, enteredBy
    ''' and sequenceNo are absent from the SET list, so they keep the values written at insert.
    ''' </summary>
    Public Function UpdateArtifact(ByVal artifact As cArtifact, s_recordId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try

            ' The record id is joined into the text while every other value is an @ placeholder;
            ' the WHERE has no rescueID condition, so the row is matched on ID alone.
            s_sql = "UPDATE artifacts_Table set lastModifiedDate = @lastModifiedDate, lastModifiedBy = @lastModifiedBy,
                                    source = @source, artifactEntity = @artifactEntity, fileName = @fileName, fileExtension = @fileExtension, artifactDate = @artifactDate, 
                                    personID = @personID, animalID = @animalID, eventID = @eventID, resqID = @resqID, artifactType = @artifactType,
                                    publicityRank = @publicityRank, title = @title, link = @link, notes = @notes, image500 = @image500, 
                                    imageThumbnail = @imageThumbnail, documents = @documents WHERE ID = " & s_recordId
            ' Uses ExecuteNonQuerySqlUpdate rather than the insert's helper, with the same
            ' cArtifact argument.
            result = ExecuteNonQuerySqlUpdate(s_sql, artifact, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.UpdateArtifact: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return result
    End Function
    Public Function DeleteArtifact(s_recordId As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try
            ' This delete and the three id-based deletes below have no rescueID condition, so they
            ' match on the id column alone.
            s_sql = "DELETE from artifacts_Table WHERE ID = " & s_recordId
            result = ExecuteNonQuery(s_sql, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.DeleteArtifact: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return result
    End Function
    Public Function DeleteArtifactByAnimalId(s_animalId As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try
            ' Removes all artifacts of the animal at once, photos and documents alike, because
            ' artifactType is not filtered.
            s_sql = "DELETE from artifacts_Table WHERE animalID = " & s_animalId
            result = ExecuteNonQuery(s_sql, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.DeleteArtifactByAnimalId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return result
    End Function
    Public Function DeleteArtifactByPeopleId(s_personID As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try
            s_sql = "DELETE from artifacts_Table WHERE personID = " & s_personID
            result = ExecuteNonQuery(s_sql, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.DeleteArtifactByPeopleId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return result
    End Function
    Public Function DeleteArtifactByEventId(s_eventID As Integer) As Boolean
        Dim s_sql As String = String.Empty
        Dim result As Boolean = False
        Try
            s_sql = "DELETE from artifacts_Table WHERE eventID = " & s_eventID
            result = ExecuteNonQuery(s_sql, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.DeleteArtifactByEventId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Finds the next sequence number for one group of rows sharing artifactType, artifactEntity
    ''' and owner by reading the highest stored value and adding one. dtArtifacts is only the name
    ''' given to the result table.
    ''' </summary>
    Public Function GetSequenceNoToAssign(dtArtifacts As String, _artifactType As String, s_artifactEntity As String, s_peopleId As Integer,
                                          s_animalId As Integer, s_eventID As Integer) As Integer
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            s_sql = "Select sequenceNo FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And artifactType = " & sqlStr(_artifactType) & " And artifactEntity = " & sqlStr(s_artifactEntity)
            Dim s_OrderBy As String = " ORDER BY sequenceNo DESC"
            ' The owner column depends on the entity. For Rescue, resqID is compared with
            ' g_rescueID and the incoming ids are ignored. An unrecognised entity adds no owner
            ' filter, so numbering then runs across every owner with that entity string in the
            ' rescue.
            Select Case s_artifactEntity
                Case "Person"
                    s_sql = s_sql & " And personID = " & s_peopleId
                Case "Animal"
                    s_sql = s_sql & " And animalID = " & s_animalId
                Case "Event"
                    s_sql = s_sql & " And eventID = " & s_eventID
                Case "Rescue"
                    s_sql = s_sql & " And resqID = " & g_rescueID
                Case Else
            End Select
            ' Descending order puts the current maximum in row 0. Example: stored values 2, 5 and
            ' 3 come back as 5, 3, 2, so the method returns 6.
            s_sql = s_sql & s_OrderBy
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetSequenceNoToAssign: " & ex.Message & " : " & ex.StackTrace)
        End Try
        ' An empty group starts at 1, and so does a failed query, because ds_artifacts stays
        ' Nothing after the catch. This check sits outside the Try, so an error while reading the
        ' row here is not caught.
        If IsNothing(ds_artifacts) OrElse ds_artifacts.Tables(dtArtifacts).Rows.Count = 0 Then
            Return 1
        Else
            Return ds_artifacts.Tables(dtArtifacts).Rows(0)("sequenceNo") + 1
        End If
    End Function
    ''' <summary>
    ''' Returns the animal's publicly ranked photos, best rank first, as thumbnails with their
    ''' metadata.
    ''' </summary>
    Public Function GetAnimalPhotosForPetSites(dtArtifacts As String, s_animalId As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            ' publicityRank < 6 keeps ranks up to 5. With ranks 1, 3, 6 and 9 stored, only the
            ' first two rows come back, ordered 1 then 3.
            s_sql = "Select ID, artifactDate, artifactType, title, publicityRank, notes, imageThumbnail FROM artifacts_Table WHERE rescueID = " & g_rescueID & " AND artifactType = " & sqlStr("Photo") & " AND publicityRank < " & 6 & " AND animalID = " & s_animalId & " And artifactEntity = " & sqlStr("Animal") & " ORDER BY publicityRank"
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetAnimalPhotosForPetSites: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts
    End Function
    ''' <summary>
    ''' Reads the animal from the global g_animalID, not from a parameter, so it must be set first.
    ''' The filter and order match GetAnimalPhotosForPetSites, but this returns fileName and
    ''' image500 instead of the thumbnail.
    ''' </summary>
    Public Function GetImage500PhotosForRescueGroups(dtArtifacts As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            s_sql = "Select fileName, image500 FROM artifacts_Table WHERE rescueID = " & g_rescueID & " AND artifactType = " & sqlStr("Photo") & " AND publicityRank < " & 6 & " AND animalID = " & g_animalID & " And artifactEntity = " & sqlStr("Animal") & " ORDER BY publicityRank"
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            ' Log entries from this method carry the label GetLargeAnimalPhotosForRescueGroups.
            WriteErrorLog("Error occurred: artifactsDB.GetLargeAnimalPhotosForRescueGroups: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts
    End Function
    ''' <summary>
    ''' Runs the same query as GetImage500PhotosForRescueGroups, also keyed on g_animalID; only the
    ''' error-log label differs.
    ''' </summary>
    Public Function GetImage500PhotosForPetfinder(dtArtifacts As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            s_sql = "Select fileName, image500 FROM artifacts_Table WHERE rescueID = " & g_rescueID & " AND artifactType = " & sqlStr("Photo") & " AND publicityRank < " & 6 & " AND animalID = " & g_animalID & " And artifactEntity = " & sqlStr("Animal") & " ORDER BY publicityRank"
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetLargeAnimalPhotosForPetfinder: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts
    End Function
    ''' <summary>
    ''' Lists an owner's artifacts oldest first; id arguments that do not belong to s_artifactEntity
    ''' are ignored.
    ''' </summary>
    Public Function GetTheArtifactList(dtArtifacts As String, s_artifactEntity As String, s_peopleId As Integer, s_animalId As Integer, s_eventID As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            s_sql = "Select ID, artifactDate, artifactType, title, source, publicityRank, notes, image500, imageThumbnail FROM artifacts_Table WHERE rescueID = " & g_rescueID
            Dim s_and As String = " And artifactEntity = " & sqlStr(s_artifactEntity)
            Dim s_OrderBy As String = " ORDER BY artifactDate"
            ' Person, Event and Animal add both the entity filter and their own id. Rescue skips
            ' the artifactEntity filter and adds only resqID = g_rescueID. Any other value returns
            ' every artifact of the current rescue.
            Select Case s_artifactEntity
                Case "Person"
                    s_sql = s_sql & s_and & " And personID = " & s_peopleId
                Case "Event"
                    s_sql = s_sql & s_and & " And eventID = " & s_eventID
                Case "Animal"
                    s_sql = s_sql & s_and & " And animalID = " & s_animalId
                Case "Rescue"
                    s_sql = s_sql & " And resqID = " & g_rescueID
                Case Else
                    s_sql = s_sql
            End Select
            s_sql = s_sql & s_OrderBy
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetTheArtifactList: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts
    End Function
    ''' <summary>
    ''' No publicityRank limit applies here, unlike the pet-site query, so every photo of the animal
    ''' is returned with all columns, lowest rank first.
    ''' </summary>
    Public Function GetPhotoForAnimalsScreen(dtArtifact As String, s_animalID As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifact As DataSet = Nothing
        Try
            s_sql = "Select * FROM artifacts_Table WHERE rescueID = " & g_rescueID & " AND artifactType = " & sqlStr("Photo") & " AND animalID = " & s_animalID & " AND artifactEntity = " & sqlStr("Animal") & " ORDER BY publicityRank"
            ds_artifact = ExecuteDataSet(s_sql, dtArtifact, "")
        Catch ex As Exception
            ' Errors are logged under the label GetArtifactByArtifactID, the same label the next
            ' method uses.
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactByArtifactID: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifact
    End Function
    Public Function GetArtifactByArtifactID(dtArtifact As String, s_recordId As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifact As DataSet = Nothing
        Try
            ' The rescueID condition means an ID belonging to another rescue yields an empty table
            ' rather than that row.
            s_sql = "Select * FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And ID = " & s_recordId
            ds_artifact = ExecuteDataSet(s_sql, dtArtifact, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactByArtifactID: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifact
    End Function
    ''' <summary>
    ''' Returns all columns in no set order. Id is compared with the entity's own column and is
    ''' ignored for Rescue.
    ''' </summary>
    Public Function GetArtifactsByIDAndEntity(dtArtifacts As String, artifactEntity As String, Id As Integer) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Try
            ' Unlike GetTheArtifactList, the Rescue branch keeps the artifactEntity filter here,
            ' so only rows stored with entity Rescue match.
            s_sql = "Select * FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And artifactEntity = " & sqlStr(artifactEntity)
            Select Case artifactEntity
                Case "Person"
                    s_sql = s_sql & " And personID = " & Id
                Case "Event"
                    s_sql = s_sql & " And eventID = " & Id
                Case "Animal"
                    s_sql = s_sql & " And animalID = " & Id
                Case "Rescue"
                    s_sql = s_sql & " And resqID = " & g_rescueID
                Case Else
                    s_sql = s_sql
            End Select
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactsByIDAndEntity: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts
    End Function
    ''' <summary>
    ''' Returns the imageThumbnail of the earliest-dated artifact matching entity, type and owner.
    ''' It returns Nothing when nothing matches or the query fails.
    ''' </summary>
    Public Function GetArtifactImageArtifactTypeId(artifactEntity As String, sArtifactType As String, Id As Integer) As Byte()

        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Dim bytImages500() As Byte = Nothing

        Try
            s_sql = "Select imageThumbnail FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And artifactEntity = " & sqlStr(artifactEntity) & " And artifactType = " & sqlStr(sArtifactType)
            Select Case artifactEntity
                Case "Person"
                    s_sql = s_sql & " And personID = " & Id
                Case "Event"
                    s_sql = s_sql & " And eventID = " & Id
                Case "Animal"
                    s_sql = s_sql & " And animalID = " & Id
                Case "Rescue"
                    s_sql = s_sql & " And resqID = " & g_rescueID
                Case Else
                    s_sql = s_sql
            End Select

            Dim s_OrderBy As String = " ORDER BY artifactDate"
            s_sql = s_sql & s_OrderBy
            ' The result table name is fixed here, so the lookup below must use the same string.
            ds_artifacts = ExecuteDataSet(s_sql, "dtArtifacts", "")
            If Not ds_artifacts Is Nothing AndAlso ds_artifacts.Tables("dtArtifacts").Rows.Count > 0 Then
                ' Only row 0 is used. A DBNull thumbnail cannot be converted to Byte(), so that
                ' case throws, is logged, and Nothing is returned.
                bytImages500 = ds_artifacts.Tables("dtArtifacts").Rows(0)("imageThumbnail")
            End If
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactImageArtifactTypeId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return bytImages500

    End Function
    ''' <summary>
    ''' Returns title, fileName and documents for matching artifacts, oldest first, in a table named
    ''' dtArtifacts; the filtering mirrors GetArtifactImageArtifactTypeId.
    ''' </summary>
    Public Function GetArtifactByArtifactTypeId(artifactEntity As String, sArtifactType As String, Id As Integer) As DataSet
        Dim bytImages500(-1) As Byte
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing

        Try
            s_sql = "Select title, fileName, documents FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And artifactEntity = " & sqlStr(artifactEntity) & " And artifactType = " & sqlStr(sArtifactType)
            Select Case artifactEntity
                Case "Person"
                    s_sql = s_sql & " And personID = " & Id
                Case "Event"
                    s_sql = s_sql & " And eventID = " & Id
                Case "Animal"
                    s_sql = s_sql & " And animalID = " & Id
                Case "Rescue"
                    s_sql = s_sql & " And resqID = " & g_rescueID
                Case Else
                    s_sql = s_sql
            End Select

            Dim s_OrderBy As String = " ORDER BY artifactDate"
            s_sql = s_sql & s_OrderBy
            ds_artifacts = ExecuteDataSet(s_sql, "dtArtifacts", "")
        Catch ex As Exception
            ' Logged under the label GetArtifactBlobURLByArtifactTypeId.
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactBlobURLByArtifactTypeId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts

    End Function
    ''' <summary>
    ''' Reads every row of the table with no rescueID filter; ID breaks ties between artifacts that
    ''' share an artifactDate.
    ''' </summary>
    Public Function GetArtifactRecords(dtArtifacts As String) As DataSet
        cultureSpecificDateFormat("USA")
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing

        Try
            s_sql = " SELECT * FROM artifacts_Table ORDER BY artifactDate, ID"
            ds_artifacts = ExecuteDataSet(s_sql, dtArtifacts, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactRecords: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return ds_artifacts

    End Function
    ''' <summary>
    ''' Returns the thumbnail of the earliest-dated artifact of the given entity and type whose
    ''' title is logo or Logo. It returns Nothing if there is none.
    ''' </summary>
    Public Function GetArtifactLogoArtifactTypeId(artifactEntity As String, sArtifactType As String) As Byte()
        Dim s_sql As String = String.Empty
        Dim ds_artifacts As DataSet = Nothing
        Dim bytLogoImages() As Byte = Nothing

        Try
            ' The title is compared only with the two listed spellings, so a title such as Logo 2
            ' or company logo matches neither. No owner-id column is filtered, only rescueID.
            s_sql = "Select imageThumbnail FROM artifacts_Table WHERE rescueID = " & g_rescueID & " And artifactEntity = " & sqlStr(artifactEntity) & " And artifactType = " & sqlStr(sArtifactType) & " And ( title = 'logo' or title = 'Logo')"

            Dim s_OrderBy As String = " ORDER BY artifactDate"
            s_sql = s_sql & s_OrderBy
            ds_artifacts = ExecuteDataSet(s_sql, "dtArtifacts", "")
            ' As in the image lookup above, only row 0, the oldest match, is returned.
            If Not ds_artifacts Is Nothing AndAlso ds_artifacts.Tables("dtArtifacts").Rows.Count > 0 Then
                bytLogoImages = ds_artifacts.Tables("dtArtifacts").Rows(0)("imageThumbnail")
            End If
        Catch ex As Exception
            WriteErrorLog("Error occurred: artifactsDB.GetArtifactLogoArtifactTypeId: " & ex.Message & " : " & ex.StackTrace)
        End Try
        Return bytLogoImages

    End Function
End Module
