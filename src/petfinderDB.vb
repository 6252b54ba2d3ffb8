Imports ZALRINIX.One.CommonHelper
Imports ZALRINIX.One.CommonDialog


''' <summary>
''' Data-access functions for the petfinder_Table listing records and for the lookup tables of
''' allowed species, colors, coat lengths and patterns. Each function builds one SQL statement as
''' text and passes it to DataAccess. If that throws, the catch writes the message, stack trace and
''' statement text to the error log and does not rethrow. DataSet queries then return Nothing, and
''' updates return False. Scope comes from globals set elsewhere: g_rescueID limits most statements
''' to one rescue, and g_animalID or g_recordID picks the single record to work on.
''' </summary>
Module petfinderDB

    ''' <summary>
    ''' Lists the current rescue's available animals from animals_Table, ordered by animalID.
    ''' dtAnimals is the name given to the result table inside the returned DataSet, the same way
    ''' GetPetfinderInfo reads its table back by name. Returns Nothing if the query throws.
    ''' </summary>
    Public Function GetAnimals(ByVal dtAnimals As String) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            ' The literal 1 is concatenated as text, so the filter reads available = 1. breed is
            ' aliased to species so callers read that column as species, the same name
            ' GetAnimalTableInfo uses.
            sQuery = "SELECT ID, animalName, animal, breed as species, gender, color, description, spayedOrNeutered FROM animals_Table WHERE rescueID = " & g_rescueID & " AND available = " & 1 & " ORDER BY animalID"
            oDS = DataAccess.ExecuteDataSet(sQuery, dtAnimals, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimals: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Adds one listing row built from every field of the cPetfinder object. Returns the Boolean
    ''' that DataAccess.ExecuteNonQuery gives back, or False when building or running the statement
    ''' throws.
    ''' </summary>
    Public Function InsertPetfinderRecord(ByVal petfinderAnimal As cPetfinder) As Boolean
        ' Runs before the statement text is built, so whatever setting it applies is already in
        ' place when dateEntered and the other values are turned into text. In a .NET custom
        ' format string the ':' is the current culture's time separator, so that setting can shape
        ' the dateEntered text.
        cultureSpecificDateFormat("USA")
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False
        Try
            ' The 44 column names and 44 values are paired purely by position, so adding, removing
            ' or moving a column means editing both lists at the same spot. ID is spliced in bare,
            ' while every other value goes through sqlStr. dateEntered is first fixed to
            ' year-month-day order with a 24-hour clock.
            sQuery = "INSERT into petfinder_Table(ID, rescueID, rescueAcronym, dateEntered, enteredBy, passFail, Internal, AnimalName, PrimaryBreed, SecondaryBreed, Sex, Size, Age, Desc, Type, Status, Shots, Altered, NoDogs, NoCats, NoKids, Housetrained, Declawed, specialNeeds, Mix, photo1, photo2, photo3, photo4, photo5, photo6, arrival_date, birth_date, primaryColor, secondaryColor, tertiaryColor, coat_length, adoption_fee, display_adoption_fee,  adoption_fee_waived, special_needs_notes, no_other, no_other_note, tags)" & _
                " VALUES (" & petfinderAnimal.ID & " , " & sqlStr(petfinderAnimal.rescueID) & " , " & _
                sqlStr(petfinderAnimal.rescueAcronym) & " , " & _
                sqlStr(petfinderAnimal.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & _
                sqlStr(petfinderAnimal.enteredBy) & " , " & _
                sqlStr(petfinderAnimal.passFail) & " , " & _
                sqlStr(petfinderAnimal.internal) & " , " & _
                sqlStr(petfinderAnimal.AnimalName) & " , " & _
                sqlStr(petfinderAnimal.PrimaryBreed) & " , " & _
                sqlStr(petfinderAnimal.SecondaryBreed) & " , " & _
                sqlStr(petfinderAnimal.Sex) & " , " & _
                sqlStr(petfinderAnimal.Size) & " , " & _
                sqlStr(petfinderAnimal.Age) & " , " & _
                sqlStr(petfinderAnimal.Desc) & " , " & _
                sqlStr(petfinderAnimal.Type) & " , " & _
                sqlStr(petfinderAnimal.Status) & " , " & _
                sqlStr(petfinderAnimal.Shots) & " , " & _
                sqlStr(petfinderAnimal.Altered) & " , " & _
                sqlStr(petfinderAnimal.NoDogs) & " , " & _
                sqlStr(petfinderAnimal.NoCats) & " , " & _
                sqlStr(petfinderAnimal.NoKids) & " , " & _
                sqlStr(petfinderAnimal.HouseTrained) & " , " & _
                sqlStr(petfinderAnimal.Declawed) & " , " & _
                sqlStr(petfinderAnimal.specialNeeds) & " , " & _
                sqlStr(petfinderAnimal.Mix) & " , " & _
                sqlStr(petfinderAnimal.photo1) & " , " & _
                sqlStr(petfinderAnimal.photo2) & " , " & _
                sqlStr(petfinderAnimal.photo3) & " , " & _
                sqlStr(petfinderAnimal.photo4) & " , " & _
                sqlStr(petfinderAnimal.photo5) & " , " & _
                sqlStr(petfinderAnimal.photo6) & " , " & _
                sqlStr(petfinderAnimal.arrival_date) & " , " & _
                sqlStr(petfinderAnimal.birth_date) & " , " & _
                sqlStr(petfinderAnimal.primaryColor) & " , " & _
                sqlStr(petfinderAnimal.secondaryColor) & " , " & _
                sqlStr(petfinderAnimal.tertiaryColor) & " , " & _
                sqlStr(petfinderAnimal.coat_length) & " , " & _
                sqlStr(petfinderAnimal.adoption_fee) & " , " & _
                sqlStr(petfinderAnimal.display_adoption_fee) & " , " & _
                sqlStr(petfinderAnimal.adoption_fee_waived) & " , " & _
                sqlStr(petfinderAnimal.special_needs_notes) & " , " & _
                sqlStr(petfinderAnimal.no_other) & " , " & _
                sqlStr(petfinderAnimal.no_other_note) & " , " & _
                sqlStr(petfinderAnimal.tags) & ")"

            ' Success is whatever DataAccess reports; an exception anywhere above leaves bSuccess
            ' at its initial False.
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.InsertPetfinderRecord: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Finds the listing rows whose Internal column holds the given animal ID within the current
    ''' rescue. The result table is empty when no listing references that animal, and the DataSet is
    ''' Nothing only if the query throws.
    ''' </summary>
    Public Function LookupAnimalRecord(ByVal dtPetfinder As String, ByVal s_animalID As Integer) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            ' Internal ties a listing to animals_Table.ID; GetThePassFails joins on that same pair
            ' of columns.
            sQuery = "SELECT * FROM petfinder_Table WHERE rescueID = " & g_rescueID & " AND Internal = " & s_animalID
            oDS = DataAccess.ExecuteDataSet(sQuery, dtPetfinder, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.LookupAnimalRecord: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Reads only the description column of one animal, matched by ID and scoped to the current
    ''' rescue, for callers that copy the text onto a listing.
    ''' </summary>
    Public Function GetAnimalDescription(ByVal dtAnimal As String, ByVal s_animalID As Integer) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT description FROM animals_Table WHERE rescueID = " & g_rescueID & " AND ID = " & s_animalID
            oDS = DataAccess.ExecuteDataSet(sQuery, dtAnimal, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.GetAnimalDescription: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Same lookup as GetAnimalDescription, plus breed returned under the alias species, matching
    ''' the column name GetAnimals uses.
    ''' </summary>
    Public Function GetAnimalTableInfo(ByVal dtAnimalTableInfo As String, ByVal s_animalID As Integer) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT description, breed as species FROM animals_Table WHERE rescueID = " & g_rescueID & " AND ID = " & s_animalID
            oDS = DataAccess.ExecuteDataSet(sQuery, dtAnimalTableInfo, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.GetAnimalTableInfo: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Loads the listing whose ID equals g_animalID for the current rescue. It then rewrites six
    ''' text columns of the first row in place so that commas and apostrophes become HTML numeric
    ''' character references.
    ''' </summary>
    Public Function GetPetfinderInfo(ByVal dtPetfinderRecord As String) As DataSet
        'returns petfinder info for selected animal
        Dim s_animalName As String = String.Empty
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        ' Rows(0) assumes the query found a row. With no row, or with a DBNull in any of the six
        ' columns, the index or the conversion to String throws. The catch logs it, and the
        ' DataSet is still returned: columns handled before the failure are encoded and the rest
        ' stay as read.
        Try
            ' This filters on petfinder_Table.ID, while updatePetfinderRecord matches the same
            ' global against Internal. So g_animalID must hold the key each call expects.
            sQuery = "SELECT ID, Internal, AnimalName, PrimaryBreed, SecondaryBreed, Sex, Size, Age, Desc, Type, Status, Shots, Altered, NoDogs, NoCats, NoKids, HouseTrained, Declawed, specialNeeds, Mix, photo1, photo2, photo3, photo4, photo5, photo6, arrival_date, birth_date, primaryColor, secondaryColor, tertiaryColor, coat_length, adoption_fee, display_adoption_fee, adoption_fee_waived, special_needs_notes, no_other, no_other_note, tags" & _
                " FROM petfinder_Table WHERE petfinder_Table.rescueID = " & g_rescueID & _
                                " AND petfinder_Table.ID = " & g_animalID
            ' The result table is stored under the name passed in, so dtPetfinderRecord must be
            ' the same string used in every Tables(...) lookup below.
            oDS = DataAccess.ExecuteDataSet(sQuery, dtPetfinderRecord, "")

            'animalName
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("AnimalName")
            ' Each field gets two Replace calls. Neither replacement produces a comma or an
            ' apostrophe, so the order of the two calls does not change the result. Example: Max's
            ' toy, red becomes Max&#39;s toy&#44; red.
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            ' Writing back into the DataSet row means callers see only the encoded text; the
            ' stored database row is not changed by this function.
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("AnimalName") = s_animalName
            'description
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("Desc")
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("Desc") = s_animalName
            'special_needs_notes
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("special_needs_notes")
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("special_needs_notes") = s_animalName

            'no_other_note
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("no_other_note")
            ' no_other goes through the same string encoding as the note columns, so its value
            ' must convert to String or the remaining columns stay unencoded.
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("no_other_note") = s_animalName

            'no_other
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("no_other")
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("no_other") = s_animalName

            'tags
            s_animalName = oDS.Tables(dtPetfinderRecord).Rows(0).Item("tags")
            ' tags is last, so it stays unencoded whenever any earlier column fails its
            ' conversion.
            s_animalName = Replace(s_animalName, ",", "&#44;")
            s_animalName = Replace(s_animalName, "'", "&#39;")
            oDS.Tables(dtPetfinderRecord).Rows(0).Item("tags") = s_animalName

        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.GetPetfinderInfo: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Copies core fields from the animal record onto an existing listing matched by ID alone. It
    ''' always sets passFail to E, which is the value GetPetfinderRecords selects on, so an updated
    ''' listing shows up there afterwards.
    ''' </summary>
    Public Function updateFromAnimalsTable(ByVal petfinderAnimal As cPetfinder, ByVal s_animalID As Integer) As Boolean
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False
        Try
            ' Only a Type of exactly Dog or Cat also writes age. Any other type leaves the stored
            ' age as it was. Example: Type Rabbit updates sex, name, passFail, altered, desc and
            ' type, but not age.
            Select Case petfinderAnimal.Type
                Case "Dog", "Cat"
                    sQuery = "UPDATE petfinder_Table SET " &
                    "sex = " & sqlStr(petfinderAnimal.Sex) & " , " &
            " animalname = " & sqlStr(petfinderAnimal.AnimalName) & " , " &
            " passFail = " & sqlStr("E") & " , " &
            " age = " & sqlStr(petfinderAnimal.Age) & " , " &
            " altered = " & sqlStr(petfinderAnimal.Altered) & " , " &
            " desc = " & sqlStr(petfinderAnimal.Desc) & " , " &
             " type = " & sqlStr(petfinderAnimal.Type) & _
                             " WHERE ID = " & s_animalID
                Case Else
                    sQuery = "UPDATE petfinder_Table SET " &
                    "sex = " & sqlStr(petfinderAnimal.Sex) & " , " &
            " animalName = " & sqlStr(petfinderAnimal.AnimalName) & " , " &
            " passFail = " & sqlStr("E") & " , " &
            " altered = " & sqlStr(petfinderAnimal.Altered) & " , " &
            " desc = " & sqlStr(petfinderAnimal.Desc) & " , " &
             " type = " & sqlStr(petfinderAnimal.Type) & _
                         " WHERE ID = " & s_animalID
            End Select
            ' Both branches end in a single statement, so the Boolean reflects the one UPDATE that
            ' was built; False if building or running it threw.
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderRecord: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Overwrites only Desc for the listing with that ID. Unlike updateFromAnimalsTable, it leaves
    ''' passFail and every other column as they are, so it does not queue the listing for
    ''' GetPetfinderRecords.
    ''' </summary>
    Public Function updateDescFromAnimalsTable(ByVal petfinderAnimal As cPetfinder, ByVal s_animalID As Integer) As Boolean
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False
        Try
            sQuery = "UPDATE petfinder_Table SET " &
                "Desc = " & sqlStr(petfinderAnimal.Desc) & _
                " WHERE ID = " & s_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updateDescFromAnimalsTable: " & ex.Message & " : " & ex.StackTrace &
            Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Returns every listing of the current rescue whose passFail is E, the mark written by
    ''' updateFromAnimalsTable. After clearPassFailField runs, this returns no rows until listings
    ''' are marked again.
    ''' </summary>
    Public Function GetPetfinderRecords(ByVal dtPetfinderRecords As String) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinder_Table WHERE passFail = " & sqlStr("E") & " AND rescueID = " & g_rescueID
            oDS = DataAccess.ExecuteDataSet(sQuery, dtPetfinderRecords, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.GetPetfinderRecords: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Sets passFail on the single listing whose ID equals g_recordID, so that global must point at
    ''' the intended record before the call. The rescue is not checked here.
    ''' </summary>
    Public Function UpdatePassFail(ByVal s_passFail As String) As Boolean
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False
        Try
            sQuery = "UPDATE petfinder_Table SET passFail = " & sqlStr(s_passFail) & _
            " WHERE ID = " & g_recordID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.UpdatePassFail: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Writes the editable listing fields from the object onto the row whose internal column equals
    ''' g_animalID. Name, sex, type, the two dates, ID, Internal and the entry and rescue columns
    ''' are not touched. passFail is taken from the object rather than forced to a fixed mark.
    ''' </summary>
    Public Function updatePetfinderRecord(ByVal petfinderRecord As cPetfinder) As Boolean
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' Every assignment ends with a comma except the last one, tags, which is followed
            ' directly by the WHERE clause. A new column must go before tags, or else needs its
            ' own leading comma.
            sQuery = "UPDATE petfinder_Table SET " &
            "primaryBreed = " & sqlStr(petfinderRecord.PrimaryBreed) & " , " &
             " secondaryBreed = " & sqlStr(petfinderRecord.SecondaryBreed) & " , " &
             " passFail = " & sqlStr(petfinderRecord.passFail) & " , " &
             " size = " & sqlStr(petfinderRecord.Size) & " , " &
            " age = " & sqlStr(petfinderRecord.Age) & " , " &
             " desc = " & sqlStr(petfinderRecord.Desc) & " , " &
             " status = " & sqlStr(petfinderRecord.Status) & " , " &
             " shots = " & sqlStr(petfinderRecord.Shots) & " , " &
             " altered = " & sqlStr(petfinderRecord.Altered) & " , " &
             " NoDogs = " & sqlStr(petfinderRecord.NoDogs) & " , " &
             " NoCats = " & sqlStr(petfinderRecord.NoCats) & " , " &
             " NoKids = " & sqlStr(petfinderRecord.NoKids) & " , " &
             " Housetrained = " & sqlStr(petfinderRecord.HouseTrained) & " , " &
             " Declawed = " & sqlStr(petfinderRecord.Declawed) & " , " &
             " specialNeeds = " & sqlStr(petfinderRecord.specialNeeds) & " , " &
             " Mix = " & sqlStr(petfinderRecord.Mix) & " , " &
             " photo1 = " & sqlStr(petfinderRecord.photo1) & " , " &
             " photo2 = " & sqlStr(petfinderRecord.photo2) & " , " &
             " photo3 = " & sqlStr(petfinderRecord.photo3) & " , " &
             " photo4 = " & sqlStr(petfinderRecord.photo4) & " , " &
             " photo5 = " & sqlStr(petfinderRecord.photo5) & " , " &
             " photo6 = " & sqlStr(petfinderRecord.photo6) & " , " &
             " primaryColor = " & sqlStr(petfinderRecord.primaryColor) & " , " &
             " secondaryColor = " & sqlStr(petfinderRecord.secondaryColor) & " , " &
             " tertiaryColor = " & sqlStr(petfinderRecord.tertiaryColor) & " , " &
             " coat_length = " & sqlStr(petfinderRecord.coat_length) & " , " &
             " adoption_fee = " & sqlStr(petfinderRecord.adoption_fee) & " , " &
             " display_adoption_fee = " & sqlStr(petfinderRecord.display_adoption_fee) & " , " &
             " adoption_fee_waived = " & sqlStr(petfinderRecord.adoption_fee_waived) & " , " &
             " special_needs_notes = " & sqlStr(petfinderRecord.special_needs_notes) & " , " &
             " no_other = " & sqlStr(petfinderRecord.no_other) & " , " &
             " no_other_note = " & sqlStr(petfinderRecord.no_other_note) & " , " &
             " tags = " & sqlStr(petfinderRecord.tags) & _
             " WHERE internal = " & g_animalID
            ' Returns the DataAccess result; an exception while building or running the statement
            ' leaves it False.
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderRecord: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Resets passFail for every listing of the current rescue in one statement, clearing the marks
    ''' that GetPetfinderRecords and GetThePassFails filter on.
    ''' </summary>
    Public Function clearPassFailField() As Boolean
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            ' The new value is whatever sqlStr produces for an empty string, and the WHERE clause
            ' touches all of this rescue's rows, not one record.
            sQuery = "UPDATE petfinder_Table SET passFail = " & sqlStr("") & " WHERE rescueID = " & g_rescueID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.clearPassFailField: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Reports whether petfinderSpecies_Table has at least one row for the given animal type. The
    ''' function declares no return type, so the Boolean comes back as Object.
    ''' </summary>
    Public Function checkAnimalType(ByVal s_type As String)
        Dim bSuccess As Boolean = False
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = New DataSet

        Try
            sQuery = "SELECT * FROM petfinderSpecies_Table WHERE animal = " &
                sqlStr(s_type) &
                " ORDER BY petfinderSpecies_Table.species"
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtPetfinderAnimal", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.checkAnimalType: " & ex.Message & " : " & ex.StackTrace & _
        Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try

        ' Reads the table the query stored under the literal name dtPetfinderAnimal. Any matching
        ' species row gives True. Example: a type with 12 species rows gives a Count of 12 and a
        ' result of True, while an unknown type gives 0 and False.
        If oDS.Tables("dtPetfinderAnimal").Rows.Count = 0 Then
            bSuccess = False
        Else
            bSuccess = True
        End If

        Return bSuccess
    End Function

    ''' <summary>
    ''' Returns True when the exact pair of animal type and color exists in petfinderColors_Table,
    ''' so a caller can check a color against the allowed list before saving it.
    ''' </summary>
    Public Function checkColor(ByVal s_type As String, ByVal s_color As String)
        Dim bSuccess As Boolean = False
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderColors_Table WHERE animal = " &
                sqlStr(s_type) &
                " AND Color = " & sqlStr(s_color)
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtPetfinderColor", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.checkColor: " & ex.Message & " : " & ex.StackTrace & _
        Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try

        ' One or more matching rows means the pair is allowed; zero rows means it is not.
        If oDS.Tables("dtPetfinderColor").Rows.Count = 0 Then
            bSuccess = False
        Else
            bSuccess = True
        End If

        Return bSuccess
    End Function

    ''' <summary>
    ''' Returns every species row for one animal type, sorted by species name, for filling choice
    ''' lists.
    ''' </summary>
    Public Function getAnimalSpecies(ByVal dtAnimalSpecies, ByVal g_animal)
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderSpecies_Table WHERE animal = " &
                sqlStr(g_animal) &
                " ORDER BY petfinderSpecies_Table.species"
            ' The result table is named dtAnimalSpecies inside the DataSet, and that is the name
            ' callers must use with Tables(...) to read it.
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtAnimalSpecies", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.getAnimalSpecies: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Returns every color row for one animal type, sorted by color. The table is stored under the
    ''' name dtAnimalColors.
    ''' </summary>
    Public Function getAnimalColors(ByVal dtAnimalColors, ByVal g_animal)
        'returns color for selected animal
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderColors_Table WHERE animal = " &
                sqlStr(g_animal) &
                " ORDER BY petfinderColors_Table.color"
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtAnimalColors", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.getAnimalColors: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Returns every coat-length row for one animal type, sorted by coatLength. The table is stored
    ''' under the name dtAnimalCoatLengths.
    ''' </summary>
    Public Function getAnimalCoatLengths(ByVal dtAnimalCoatLengths, ByVal g_animal)
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderCoatLengths_Table WHERE animal = " &
                sqlStr(g_animal) &
                " ORDER BY petfinderCoatLengths_Table.coatLength"
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtAnimalCoatLengths", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.getAnimalCoatLengths: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Returns every pattern row for one animal type under the table name dtAnimalPatterns. There
    ''' is no ORDER BY, so the row order is left to the database.
    ''' </summary>
    Public Function getAnimalPatterns(ByVal dtAnimalPatterns, ByVal g_animal)
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderPatterns_Table WHERE animal = " &
                sqlStr(g_animal)
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtAnimalPatterns", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.getAnimalPatterns: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Returns True when the exact pair of animal type and species exists in
    ''' petfinderSpecies_Table; this is the same count test as checkColor, against the species list.
    ''' </summary>
    Public Function checkSpecies(ByVal s_type As String, ByVal s_Species As String)
        Dim bSuccess As Boolean = False
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT * FROM petfinderSpecies_Table WHERE animal = " &
                sqlStr(s_type) &
                " AND species = " & sqlStr(s_Species)
            oDS = DataAccess.ExecuteDataSet(sQuery, "dtPetfinderSpecies", "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.checkSpecies: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try

        If oDS.Tables("dtPetfinderSpecies").Rows.Count = 0 Then
            bSuccess = False
        Else
            bSuccess = True
        End If

        Return bSuccess
    End Function

    ''' <summary>
    ''' Lists the current rescue's listings that carry the given passFail value, combined with each
    ''' animal's name, kind and gender from animals_Table and sorted by animal name. The inner join
    ''' drops any listing whose Internal value has no matching animals_Table.ID.
    ''' </summary>
    Public Function GetThePassFails(ByVal s_passFail As String, ByVal dtPassFails As String) As DataSet
        Dim sQuery As String = String.Empty
        Dim oDS As DataSet = Nothing

        Try
            sQuery = "SELECT petfinder_Table.ID, petfinder_Table.Internal, petfinder_Table.Status, animals_Table.animalName, animals_Table.animal, petfinder_Table.PrimaryBreed, petfinder_Table.SecondaryBreed, animals_Table.gender, petfinder_Table.Desc FROM petfinder_Table INNER JOIN animals_Table ON petfinder_Table.Internal = animals_Table.ID WHERE petfinder_Table.passFail = " &
                sqlStr(s_passFail) &
                " AND petfinder_Table.rescueID = " & g_rescueID &
                " ORDER BY animals_Table.animalName"
            oDS = DataAccess.ExecuteDataSet(sQuery, dtPassFails, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.GetThePassFails: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return oDS
    End Function

    ''' <summary>
    ''' Stores one photo file name in photo1 of the listing whose ID equals g_animalID; the five
    ''' functions below do the same for photo2 through photo6. These match on ID, like
    ''' GetPetfinderInfo, not on Internal as updatePetfinderRecord does.
    ''' </summary>
    Public Function updatePetfinderPhoto1Name(ByVal s_photoName)
        'update photo1 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo1 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            ' The parameter and the return value are untyped, so the Boolean from DataAccess is
            ' returned as Object, and it is False when the statement throws.
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto1Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    Public Function updatePetfinderPhoto2Name(ByVal s_photoName)
        'update photo2 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo2 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto2Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Same single-column update as the photo1 function, aimed at photo3.
    ''' </summary>
    Public Function updatePetfinderPhoto3Name(ByVal s_photoName)
        'update photo3 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo3 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto3Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Same single-column update, aimed at photo4; the error label names the function with a
    ''' lower-case first letter.
    ''' </summary>
    Public Function UpdatePetfinderPhoto4Name(ByVal s_photoName)
        'update photo4 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo4 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto4Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    Public Function UpdatePetfinderPhoto5Name(ByVal s_photoName)
        'update photo5 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo5 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto5Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    Public Function UpdatePetfinderPhoto6Name(ByVal s_photoName)
        'update photo6 name
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET photo6 = " & sqlStr(s_photoName) &
                " WHERE ID = " & g_animalID
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.updatePetfinderPhoto6Name: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Writes one given value into all six photo columns of the g_animalID listing in a single
    ''' statement, so after success the six slots always hold the same value.
    ''' </summary>
    Public Function ErasePetfinderPhotoFields(ByVal s_photo)
        'update photo fields with given value
        Dim sQuery As String = String.Empty
        Dim bSuccess As Boolean = False

        Try
            sQuery = "UPDATE petfinder_Table SET " &
            "photo1 = " & sqlStr(s_photo) & " , " &
            " photo2 = " & sqlStr(s_photo) & " , " &
            " photo3 = " & sqlStr(s_photo) & " , " &
            " photo4 = " & sqlStr(s_photo) & " , " &
            " photo5 = " & sqlStr(s_photo) & " , " &
            " photo6 = " & sqlStr(s_photo) &
            " WHERE ID = " & g_animalID
            ' One statement covers all six columns, so either every slot is written or, if it
            ' throws, the function returns False.
            bSuccess = DataAccess.ExecuteNonQuery(sQuery, "")
        Catch ex As Exception
            WriteErrorLog("Error occurred: petfinderDB.erasePhotoFields: " & ex.Message & " : " & ex.StackTrace & _
                Environment.NewLine & sQuery & " : " & g_connShelterConnectionString)
        End Try
        Return bSuccess
    End Function

End Module
