' Data-access helpers for animal records belonging to the current rescue. Each method builds a SQL
' string from its arguments and from shared globals such as g_rescueID, g_userID, g_animalID and
' g_animalIDs. Reads go through ExecuteDataSet and come back as a DataSet whose table carries the
' caller-chosen name; writes go through ExecuteNonQuery, whose Boolean result is passed back. Most
' methods catch errors, log the message and the SQL text with WriteErrorLog, and return Nothing,
' False or an empty string; GetAnimalIDToAssign rethrows. setAnimalGlobals copies one animal's
' record, birth date and photo into globals, so g_animalIDs and g_animalPointer must be set before
' it is called.
Imports System.IO

Module animalsDB
    ''' <summary>
    ''' Lists every animal of the current rescue, ordered by the per-rescue animalID. dtAnimals
    ''' names the DataTable inside the returned set, and callers read it back under that name. If
    ''' the query throws, the error is logged and Nothing is returned.
    ''' </summary>
    Public Function GetAnimals(dtAnimals As String) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "SELECT ID, animalID, otherIDNo, animalName, animal, breed, gender, description FROM animals_Table WHERE rescueID = " & g_rescueID & " ORDER BY animalID"
            DS = ExecuteDataSet(sSQL, dtAnimals, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimals: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' b_populationControl becomes the 0/1 value compared against the available column. An empty or
    ''' Nothing s_animalSingular drops the species filter. For example, ("dt", "Dog", True) selects
    ''' rows with available = 1 and animal equal to "Dog", while ("dt", "", False) returns every
    ''' unavailable animal of the rescue.
    ''' </summary>
    Public Function GetAnimalsByAnimal(dtAnimals As String, s_animalSingular As String, b_populationControl As Boolean) As DataSet
        Dim sSQL As String = String.Empty
        Dim iPopControl As Integer = IIf(b_populationControl.Equals(True), 1, 0)
        Dim DS As DataSet = Nothing

        Try
            If String.IsNullOrEmpty(s_animalSingular) Then
                ' Sorting on lower(animalName) orders names without regard to case, so "bella" and
                ' "Bella" sort side by side.
                sSQL = "SELECT ID, animalName, animalID, animal, breed, gender, dateOfBirth, location, lastMilestone, lastMilestoneDate, description, flag FROM animals_Table WHERE available = " & iPopControl & " AND rescueID = " & g_rescueID & " ORDER BY lower(animalName)"
            Else
                sSQL = "SELECT ID, animalName, animalID, animal, breed, gender, dateOfBirth, location, lastMilestone, lastMilestoneDate, description, flag FROM animals_Table WHERE available = " & iPopControl & " AND rescueID = " & g_rescueID & " AND animal = " & sqlStr(s_animalSingular) & " ORDER BY lower(animalName)"
            End If
            DS = ExecuteDataSet(sSQL, dtAnimals, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalsByAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Looks the row up by the table key ID, not by the per-rescue animalID, and applies no rescue
    ''' filter. All columns are returned.
    ''' </summary>
    Public Function GetAnimal(dtAnimal As String, animalId As Integer) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "SELECT * FROM animals_Table WHERE ID = " & animalId
            DS = ExecuteDataSet(sSQL, dtAnimal, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Produces the next per-rescue animalID as the highest existing value plus one. For example,
    ''' existing IDs 7, 5 and 3 give 8, and a rescue with no animals gives 1. Unlike the other
    ''' readers, it rethrows after logging, so callers must handle the exception themselves.
    ''' </summary>
    Public Function GetAnimalIDToAssign() As Long
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "SELECT animalID FROM animals_Table WHERE rescueID = " & g_rescueID & " ORDER BY animalID DESC"
            DS = ExecuteDataSet(sSQL, "dtAnimals", "")
            ' The table name is fixed here and must match the name passed to ExecuteDataSet on the
            ' line above.
            If DS.Tables("dtAnimals").Rows.Count = 0 Then Return 1
            ' Because of the DESC ordering, the first row holds the largest animalID. The addition
            ' is late-bound on the cell's value.
            Return DS.Tables("dtAnimals").Rows(0).Item("animalID") + 1
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalIDToAssign: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
            Throw
        End Try
        DS.Clear()
    End Function
    ''' <summary>
    ''' Returns the highest table ID among the rows that the current g_userID entered for this
    ''' rescue. The result is read outside the Try, so a failed query (DS is Nothing) or an empty
    ''' result throws to the caller instead of being logged.
    ''' </summary>
    Public Function GetIDJustAssigned() As Integer
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "SELECT ID, animalName FROM animals_Table WHERE enteredBy = " & sqlStr(g_userID) & " AND rescueID = " & g_rescueID & " ORDER BY ID DESC"
            DS = ExecuteDataSet(sSQL, "dtAnimal", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetIDJustAssigned: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try
        Return DS.Tables("dtAnimal").Rows(0).Item("ID")
    End Function
    ''' <summary>
    ''' Picks a random name from animalNames_Table. "Male" and "Female" draw from rows tagged with
    ''' that gender or "All", and "Unknown" draws from rows tagged "Any". For any other gender no
    ''' query runs, the empty DataSet has no "dtAnimalNames" table, the row access throws, and the
    ''' error is logged before an empty string is returned.
    ''' </summary>
    Public Function GetAnimalName(s_gender As String, dtAnimalNames As String) As String
        Dim DS As New DataSet
        Dim num_rows As Integer = 0
        Dim sAnimalName As String = String.Empty
        Dim sSQL As String = String.Empty

        Try
            Select Case s_gender
                Case "Male", "Female"
                    sSQL = "SELECT name FROM animalNames_Table WHERE animalNames_Table.gender = " & sqlStr(s_gender) & " OR animalNames_Table.gender = " & sqlStr("All")
                    DS = ExecuteDataSet(sSQL, dtAnimalNames, "")
                Case "Unknown"
                    sSQL = "SELECT name FROM animalNames_Table WHERE animalNames_Table.gender = " & sqlStr("Any")
                    DS = ExecuteDataSet(sSQL, dtAnimalNames, "")
            End Select

            ' The table is read back under the literal "dtAnimalNames", so the dtAnimalNames
            ' argument must carry that same text, or the lookup finds no table.
            If DS IsNot Nothing AndAlso DS.Tables("dtAnimalNames").Rows.Count > 0 Then
                num_rows = DS.Tables("dtAnimalNames").Rows.Count
                Dim rnd As New Random
                ' Random.Next excludes its upper bound. With 5 matching names, iPick falls in 0 to
                ' 4, so every row can be chosen and no index goes past the end.
                Dim iPick As Integer = rnd.Next(0, num_rows)
                sAnimalName = DS.Tables("dtAnimalNames").Rows(iPick).Item("name")
            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalName: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return sAnimalName
    End Function
    ''' <summary>
    ''' Loads the selected animal's details into the shared globals that other screens read: name,
    ''' species, ID number, gender, breed, color, weight unit, birth date, photo and a three-line
    ''' identification text. Nothing here is wrapped in Try, so a query error reaches the caller.
    ''' </summary>
    Public Sub setAnimalGlobals()
        Dim BirthDate As String = String.Empty
        Dim sSQL As String = String.Empty
        Dim s_BirthDate As String = String.Empty
        ' The list is cleared so that it holds only the animal loaded by this call.
        g_animalNames.Clear()

        'assume 1st animalID in the animalIDs array for operations that require setting one animal of many.
        If g_requestingForm = "Frm1RescueGroupsValidation" Then
            g_animalID = g_animalIDs(g_animalPointer)
        Else
            g_animalID = g_animalIDs(0)
        End If
        g_animalPhoto = Nothing 'ensure photo for prior animal does not show for the next animal

        ' If no row matches this ID, the previous animal's name, species, gender, breed and color
        ' are left in the globals unchanged.
        sSQL = "Select * FROM animals_Table WHERE ID = " & g_animalID
        Dim DS As DataSet = ExecuteDataSet(sSQL, "dtAnimal", "")
        If DS IsNot Nothing AndAlso DS.Tables("dtAnimal").Rows.Count > 0 Then
            g_animalNames.Add(DS.Tables("dtAnimal").Rows(0).Item("animalName"))
            g_animalName = DS.Tables("dtAnimal").Rows(0).Item("animalName")
            g_animal = DS.Tables("dtAnimal").Rows(0).Item("animal")
            g_IDNoToShow = DS.Tables("dtAnimal").Rows(0).Item("animalID")
            g_gender = DS.Tables("dtAnimal").Rows(0).Item("gender")
            g_breed = DS.Tables("dtAnimal").Rows(0).Item("breed")
            ' A NULL color becomes an empty string, and that empty value selects the colorless
            ' identification layout below.
            g_color = IIf(IsDBNull(DS.Tables("dtAnimal").Rows(0).Item("color")), String.Empty, DS.Tables("dtAnimal").Rows(0).Item("color"))
        End If
        ' The label is widened for display. The stored gender value is not changed.
        If g_gender = "Unknown" Then g_gender = "Gender Unknown"

        'set global for weight measures
        Select Case g_animal
            ' The weight unit follows the species text exactly. "Squirrel" gives gms and "Sea
            ' Turtle" gives kgs. Anything not listed, including a different spelling or case such
            ' as "turtle", falls through to lbs.
            Case "Parrot", "Bird", "Squirrel", "Opossum"
                g_weightMeasure = "gms"
            Case "Turtle", "Sea Turtle"
                g_weightMeasure = "kgs"
            Case Else '"Cat, Cocatiel, Dog, Dolphin, Donkey, Duck, Horse, Lizard, Pig, Rabbit, Rat, Ferret, Snake, Chicken, Tortoise, Goat, Chinchilla"
                g_weightMeasure = "lbs"
        End Select

        'set global for birthdate/dateOfBirth and also for use on the Basic Info tile.
        Dim sSQL1 As String = String.Empty
        ' The Birth milestone is looked up by g_animalID, while the photo below uses
        ' g_animalPointer. Milestone animalID holds animals_Table.ID.
        sSQL1 = "SELECT * FROM animalMilestones_Table WHERE animalID = " & g_animalID & " AND milestoneType = 'Birth'"
        ' Only the first Birth milestone row is used. When there is none, or its date is NULL,
        ' s_BirthDate and BirthDate stay empty and g_birthDate keeps its earlier value. The
        ' identification's last line then reads, for example, "Female -  - ".
        Dim DS1 As DataSet = ExecuteDataSet(sSQL1, "dtAnimalIntake", "")
        If DS1.Tables("dtAnimalIntake").Rows.Count > 0 Then
            If Not IsDBNull(DS1.Tables("dtAnimalIntake").Rows(0).Item("milestoneDate")) Then
                s_BirthDate = "Birth Date"
                g_birthDate = DS1.Tables("dtAnimalIntake").Rows(0).Item("milestoneDate")
                BirthDate = DS1.Tables("dtAnimalIntake").Rows(0).Item("milestoneDate")
            End If
        End If

        'set the photo, if any for the selected animal.
        g_imagePath = String.Empty
        g_artifactEntity = "Animal"
        ' The bytes are decoded with Image.FromStream. The MemoryStream is left open, which GDI+
        ' requires for as long as the image is in use. A decode failure is swallowed, so
        ' g_animalPhoto stays Nothing from the reset above.
        Dim animalPhoto As Byte() = artifactsDB.GetArtifactImageArtifactTypeId(g_artifactEntity, "Photo", g_animalIDs(g_animalPointer))
        If animalPhoto IsNot Nothing Then
            Dim ms As New MemoryStream(animalPhoto)
            Try
                g_animalPhoto = Image.FromStream(ms)
            Catch ex As Exception
            End Try
        End If

        'set g_identifier  animal identification to include name, id, species, breed, color, gender, dateOfBirth 
        Select Case g_color
            Case String.Empty
                ' Builds three lines: name and ID number, then species and breed, then gender, the
                ' "Birth Date" label and the date. For example, Rex with ID 12, a Beagle Dog and a
                ' Male gives "Rex -  ID No - 12", "Dog - Beagle", then "Male - Birth Date - "
                ' followed by the date.
                g_animalIdentification = g_animalName & " -  ID No - " & g_IDNoToShow & vbNewLine & g_animal & " - " & g_breed & vbNewLine & g_gender & " - " & s_BirthDate & " - " & BirthDate
            Case Else
                ' Doubling & is the Windows Forms escape for a literal ampersand in mnemonic-aware
                ' text, so "Black & White" becomes "Black && White". The doubled form stays in
                ' g_color after this call.
                g_color = g_color.Replace("&", "&&")
                g_animalIdentification = g_animalName & " -  ID No - " & g_IDNoToShow & vbNewLine & g_animal & " - " & g_breed & ", " & g_color & vbNewLine & g_gender & " - " & s_BirthDate & " - " & BirthDate
        End Select
    End Sub
    ''' <summary>
    ''' Finds the animals that a person can return. For "Adoption Return" it lists that person's
    ''' Adoption milestones on animals marked unavailable (0). For any other typeOfReturn it lists
    ''' Foster milestones on animals still marked available (1). The ID column is the milestone's
    ''' key, and animalID is the joined animals_Table.ID. Because DS starts as a New DataSet, an
    ''' error returns an empty set rather than Nothing.
    ''' </summary>
    Public Function GetReturnPossibilities(dtAnimalsForReturn As String, s_peopleId As Integer, typeOfReturn As String) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As New DataSet

        Try
            If typeOfReturn = "Adoption Return" Then
                sSQL = "SELECT animalMilestones_Table.ID, animalMilestones_Table.animalID, animals_Table.animalName, animalMilestones_Table.milestoneType, animalMilestones_Table.milestoneDate, animals_Table.animal, animals_Table.breed, animals_Table.gender FROM animals_Table INNER JOIN " &
                        "animalMilestones_Table ON animals_Table.ID = animalMilestones_Table.animalID " &
                        "WHERE animals_Table.available = 0  AND animalMilestones_Table.personID = " & s_peopleId & " AND animals_Table.rescueID = " & g_rescueID & " AND animalMilestones_Table.milestoneType = " & sqlStr("Adoption") &
                        " ORDER BY lower(animals_Table.animalName)"
                DS = ExecuteDataSet(sSQL, dtAnimalsForReturn, "")
            Else
                Dim sSQL1 As String = "SELECT animalMilestones_Table.ID, animalMilestones_Table.animalID, animals_Table.animalName, animalMilestones_Table.milestoneType, animalMilestones_Table.milestoneDate, animals_Table.animal, animals_Table.breed, animals_Table.gender FROM animals_Table INNER JOIN " &
                        "animalMilestones_Table ON animals_Table.ID = animalMilestones_Table.animalID " &
                        "WHERE animals_Table.available = 1  AND animalMilestones_Table.personID = " & s_peopleId & " AND animals_Table.rescueID = " & g_rescueID & " AND animalMilestones_Table.milestoneType = " & sqlStr("Foster") &
                        " ORDER BY lower(animals_Table.animalName)"
                DS = ExecuteDataSet(sSQL1, dtAnimalsForReturn, "")
            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetReturnPossibilities: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Unlike the other readers, it filters on the rescueId argument instead of g_rescueID, so it
    ''' can list another rescue's types.
    ''' </summary>
    Public Function GetAnimalTypes(dtAnimalTypes As String, rescueId As Integer) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "SELECT * FROM animalTypes_Table WHERE rescueID = " & rescueId
            DS = ExecuteDataSet(sSQL, dtAnimalTypes, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalTypes: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Inserts a new animals_Table row and returns the ExecuteNonQuery result, or False when an
    ''' exception is logged. Boolean properties are stored as 0/1. ID is not in the column list, so
    ''' its value is left to the database, and GetIDJustAssigned can read it back afterwards. Text
    ''' values pass through sqlStr, while numbers and 0/1 flags are appended as they are.
    ''' </summary>
    Public Function AddNewAnimal(animal As cAnimals) As Boolean
        cultureSpecificDateFormat("USA")
        Dim iLitter As Integer = IIf(animal.litter.Equals(True), 1, 0)
        Dim iAvailable As Integer = IIf(animal.available.Equals(True), 1, 0)
        Dim iSpayedOrNeutered As Integer = IIf(animal.spayedOrNeutered.Equals(True), 1, 0)
        Dim iFlag As Integer = IIf(animal.flag.Equals(True), 1, 0)
        Dim b_Exists As Boolean = False
        Dim sSQL As String = String.Empty


        Try
            ' dateEntered keeps the time of day, while lastMilestoneDate and dateOfBirth keep only
            ' the date part. All three use year-month-day order whatever the current culture's
            ' date layout is.
            sSQL = "INSERT into animals_Table(animalID, rescueID, rescueAcronym, dateEntered, enteredBy, animal, litter, litterName, animalName, location, breed, color, otherIDNo, gender, " &
                    "spayedOrNeutered, description, available, lastMilestone, lastMilestoneDate, dateOfBirth, flag, flagReason, location, personID)" &
                    "VALUES(" & animal.animalID & " , " &
                    animal.rescueID & " , " &
                    sqlStr(animal.rescueAcronym) & " , " &
                    sqlStr(animal.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                    sqlStr(animal.enteredBy) & " , " &
                    sqlStr(animal.animal) & " , " &
                    iLitter & " , " &
                    sqlStr(animal.litterName) & " , " &
                    sqlStr(animal.animalName) & " , " &
                    sqlStr(animal.location) & " , " &
                    sqlStr(animal.breed) & " , " &
                    sqlStr(animal.color) & " , " &
                    sqlStr(animal.otherIDNo) & " , " &
                    sqlStr(animal.gender) & " , " &
                    iSpayedOrNeutered & " , " &
                    sqlStr(animal.description) & " , " &
                    iAvailable & ", " &
                    sqlStr(animal.lastMilestone) & " , " &
                    sqlStr(animal.lastMilestoneDate.ToString("yyyy-MM-dd")) & ", " &
                    sqlStr(animal.dateOfBirth.ToString("yyyy-MM-dd")) & ", " &
                    iFlag & ", " &
                    sqlStr(animal.flagReason) & ", " &
                    sqlStr(animal.location) & " , " &
                    animal.personID & ")"
            b_Exists = ExecuteNonQuery(sSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.AddNewAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' Overwrites only the descriptive and editable columns of the row with table key animalId.
    ''' animalID, rescue, availability, milestone fields, dates and personID are not touched. A
    ''' changed name is not copied into the other tables here; DoNameChanges does that.
    ''' </summary>
    Public Function UpdateAnimal(animal As cAnimals, animalId As Integer) As Boolean
        Dim iSpayedOrNeutered As Integer = IIf(animal.spayedOrNeutered.Equals(True), 1, 0)
        Dim iFlag As Integer = IIf(animal.flag.Equals(True), 1, 0)
        Dim b_Exists As Boolean = False
        Dim sSQL As String = String.Empty
        Try
            sSQL = "UPDATE animals_Table SET " &
                    "animal = " & sqlStr(animal.animal) & ", " &
                    " animalName = " & sqlStr(animal.animalName) & ", " &
                    " breed = " & sqlStr(animal.breed) & ", " &
                    " color = " & sqlStr(animal.color) & ", " &
                    " gender = " & sqlStr(animal.gender) & ", " &
                    " otherIDNo = " & sqlStr(animal.otherIDNo) & ", " &
                    " description = " & sqlStr(animal.description) & ", " &
                    " spayedOrNeutered = " & iSpayedOrNeutered & ", " &
                    " location = " & sqlStr(animal.location) & ", " &
                    " flag = " & iFlag & ", " &
                    " flagReason = " & sqlStr(animal.flagReason) &
                    " WHERE ID = " & animalId
            b_Exists = ExecuteNonQuery(sSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.UpdateAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' The arguments arrive as Object and are converted with CStr and CLng. An ID that cannot be
    ''' read as a number throws inside the Try, is logged, and the method returns False.
    ''' </summary>
    Public Function UpdateTheLocation(s_animalID As Object, s_newlocation As Object) As Boolean
        Dim b_Exists As Boolean = False
        Dim sSQL As String = String.Empty
        Try
            sSQL = "UPDATE animals_Table SET location = " & sqlStr(CStr(s_newlocation)) & " WHERE ID = " & CLng(s_animalID)
            b_Exists = ExecuteNonQuery(sSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalsDB.UpdateLocation: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' Removes the animal's rows from each related table, then its animals_Table row, then the
    ''' petfinder_Table row with the same ID. Each step must report True before the next runs. On
    ''' the first False the method returns at once, and the rows deleted in earlier steps stay
    ''' deleted.
    ''' </summary>
    Public Function DeleteAnimal(animalID As Integer) As Boolean
        Dim sSQL As String = String.Empty
        Dim b_Exists As Boolean = False

        Try
            sSQL = "DELETE from animalMilestones_Table WHERE animalID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL6 As String = "DELETE from animalBehaviors_Table WHERE animalID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL6, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL4 As String = "DELETE from artifacts_Table WHERE animalID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL4, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL1 As String = "DELETE from animalHealth_Table WHERE animalID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL1, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL2 As String = "DELETE from meds_Table WHERE animalID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL2, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL3 As String = "DELETE from animals_Table WHERE ID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL3, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL5 As String = "DELETE from petfinder_Table WHERE ID = " & animalID
            b_Exists = ExecuteNonQuery(sSQL5, "")
            If Not b_Exists Then Return b_Exists

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.DeleteAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists

    End Function
    ''' <summary>
    ''' Moves every animal whose personID is s_peopleId to the new person, with no rescue filter.
    ''' The result reports the single UPDATE.
    ''' </summary>
    Public Function TransferAnimalRecord(personTransferredTo As cPeople, s_peopleId As Integer) As Boolean
        Dim sSQL As String = String.Empty
        Dim b_Exists As Boolean = False

        Try
            sSQL = "UPDATE animals_Table SET personID = " & personTransferredTo.ID & " WHERE personID = " & s_peopleId
            b_Exists = ExecuteNonQuery(sSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalsDB.transferAnimalRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' Writes the same last milestone, date, location, availability and g_personID to every ID in
    ''' g_animalIDs, one UPDATE each, stopping at the first failure. For example, with IDs {4, 9}
    ''' and a failure on 9, animal 4 stays updated and False is returned. An empty list returns
    ''' True, because bSuccess starts True.
    ''' </summary>
    Public Function UpdateAnimalsTableAfterMilestoneDeleteOrModify(s_availability As Boolean, s_lastMilestone As String, s_lastMilestoneDate As Date, s_location As String) As Boolean
        Dim sSQL As String = String.Empty
        Dim iAvailability As Integer = IIf(s_availability.Equals(True), 1, 0)
        Dim bSuccess As Boolean = True

        Try
            For ctr As Integer = 0 To g_animalIDs.Count - 1
                sSQL = "UPDATE animals_Table Set lastMilestone = " & sqlStr(s_lastMilestone) & " ,  lastMilestoneDate = " & sqlStr(s_lastMilestoneDate.ToString("yyyy-MM-dd")) & " ,  location = " & sqlStr(s_location) & " ,  personID = " & g_personID & " ,  available = " & iAvailability & " WHERE ID = " & g_animalIDs(ctr)
                bSuccess = ExecuteNonQuery(sSQL, "")
                If Not bSuccess Then Exit For
            Next

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.UpdateLastMilestoneInfoAfterDeleteOrModify: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return bSuccess
    End Function
    ''' <summary>
    ''' The target row comes from the global g_animalID, not from the milestone object, so
    ''' g_animalID must already point at the right animal; setAnimalGlobals sets it, for example.
    ''' Only the date part is stored.
    ''' </summary>
    Public Function UpdateBirthdate(birthMilestone As cAnimalMilestones) As Boolean
        cultureSpecificDateFormat("USA")
        Dim sSQL As String = String.Empty
        Dim b_Exists As Boolean = False

        Try
            sSQL = "UPDATE animals_Table Set dateOfBirth = " & sqlStr(birthMilestone.milestoneDate.ToString("yyyy-MM-dd")) & " WHERE ID = " & g_animalID
            b_Exists = ExecuteNonQuery(sSQL, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.UpdateBirthdate: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' Copies the new name into the animalName column that four related tables keep per row,
    ''' matching on animalID, which holds animals_Table.ID. As in DeleteAnimal, the first update
    ''' that reports False ends the chain, and earlier updates stay in place.
    ''' </summary>
    Public Function DoNameChanges(animal As cAnimals, animalId As Integer) As Boolean
        Dim b_Exists As Boolean = False
        Dim sSQL As String = String.Empty
        Try
            sSQL = "UPDATE animalHealth_Table Set animalName = " & sqlStr(animal.animalName) & " WHERE animalID = " & animalId
            b_Exists = ExecuteNonQuery(sSQL, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL1 As String = "UPDATE animalMilestones_Table Set animalName = " & sqlStr(animal.animalName) & " WHERE animalID = " & animalId
            b_Exists = ExecuteNonQuery(sSQL1, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL2 As String = "UPDATE animalBehaviors_Table Set animalName = " & sqlStr(animal.animalName) & " WHERE animalID = " & animalId
            b_Exists = ExecuteNonQuery(sSQL2, "")
            If Not b_Exists Then Return b_Exists

            Dim sSQL3 As String = "UPDATE meds_Table Set animalName = " & sqlStr(animal.animalName) & " WHERE animalID = " & animalId
            b_Exists = ExecuteNonQuery(sSQL3, "")
            If Not b_Exists Then Return b_Exists
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.DoNameChanges: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return b_Exists
    End Function
    ''' <summary>
    ''' Returns only the animals of the current rescue that are still marked available (1), ordered
    ''' by name without regard to case.
    ''' </summary>
    Public Function GetAnimalsForfrmAdoption(dtAnimals As String) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "Select ID, animalName, animal, breed, gender, description FROM animals_Table WHERE available = 1  And rescueID = " & g_rescueID & " ORDER BY lower(animalName)"
            DS = ExecuteDataSet(sSQL, dtAnimals, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalsForfrmAdoption: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Returns just the availability flag and last milestone text for one animal, looked up by
    ''' table key.
    ''' </summary>
    Public Function GetAnimalLastMilestone(dtAnimal As String, s_animalId As Integer) As DataSet
        Dim sSQL As String = String.Empty
        Dim DS As DataSet = Nothing

        Try
            sSQL = "Select available, lastMilestone FROM animals_Table WHERE ID = " & s_animalId
            DS = ExecuteDataSet(sSQL, dtAnimal, "")

        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimalLastMilestone: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sSQL & " : " & g_connShelterConnectionString)
        End Try

        Return DS
    End Function
    ''' <summary>
    ''' Fills g_animalTypesArray for the given rescue: row 0 holds each stored type name, row 1 its
    ''' singular form, and g_noOfAnimalTypes the count. Only the first g_noOfAnimalTypes columns are
    ''' written by this call. Nothing here is wrapped in Try, so a query error reaches the caller.
    ''' </summary>
    Public Sub GetAnimalTypes(rescueId As Integer)
        Dim sSQL As String = "Select * FROM animalTypes_Table WHERE rescueID = " & rescueId
        Dim DS As DataSet = ExecuteDataSet(sSQL, "dtAnimalTypes", "")
        g_animalTypesArray.Initialize()
        If DS IsNot Nothing Then
            g_noOfAnimalTypes = DS.Tables("dtAnimalTypes").Rows.Count
            For i2 As Integer = 0 To DS.Tables("dtAnimalTypes").Rows.Count - 1
                g_animalTypesArray(0, i2) = DS.Tables("dtAnimalTypes").Rows(i2).Item("animalType")
                ' Irregular plurals are mapped by hand because removing a trailing "s" would give
                ' wrong words such as "Foxe", "Puppie" or "Buffaloe". Words whose plural and
                ' singular are the same, such as "Sheep" and "Fish", map to themselves.
                Select Case g_animalTypesArray(0, i2)
                    Case "Geese"
                        g_animalTypesArray(1, i2) = "Goose"
                    Case "Foxes"
                        g_animalTypesArray(1, i2) = "Fox"
                    Case "Wolves"
                        g_animalTypesArray(1, i2) = "Wolf"
                    Case "Sheep"
                        g_animalTypesArray(1, i2) = "Sheep"
                    Case "Oxen" 'plural is Oxen
                        g_animalTypesArray(1, i2) = "Ox"
                    Case "Hippopotamuses" 'plural is Hippopotamuses or Hippopotami
                        g_animalTypesArray(1, i2) = "Hippo"
                    Case "Hippopotami"
                        g_animalTypesArray(1, i2) = "Hippo"
                    Case "Buffaloes" 'plural is Buffaloes or Buffalo
                        g_animalTypesArray(1, i2) = "Buffalo"
                    Case "Mice"
                        g_animalTypesArray(1, i2) = "Mouse"
                    Case "Butterflies"
                        g_animalTypesArray(1, i2) = "Butterfly"
                    Case "Fish"
                        g_animalTypesArray(1, i2) = "Fish"
                    Case "Puppies"
                        g_animalTypesArray(1, i2) = "Puppy"
                    Case "Puppys"
                        g_animalTypesArray(1, i2) = "Puppy"
                    Case Else
                        ' The fallback drops a single trailing lowercase "s": "Cats" gives "Cat"
                        ' and "Horses" gives "Horse". The check is case-sensitive, so "CATS" is
                        ' kept whole, as is any name without the ending, such as "Deer".
                        If g_animalTypesArray(0, i2).EndsWith("s") Then
                            g_animalTypesArray(1, i2) = g_animalTypesArray(0, i2).Substring(0, g_animalTypesArray(0, i2).Length - 1)
                        Else
                            g_animalTypesArray(1, i2) = g_animalTypesArray(0, i2)
                        End If
                End Select
            Next
        End If
    End Sub

End Module
