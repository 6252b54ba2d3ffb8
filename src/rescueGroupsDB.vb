''' <summary>
''' Reads and writes the per-animal listing rows in rescueGroups_Table, the animal list in
''' animals_Table, and the species, color and pattern lookup tables kept for each animal type. Every
''' method builds its SQL by string concatenation, passing text through sqlStr and numbers in bare,
''' then runs it with ExecuteDataSet for reads or ExecuteNonQuery for writes. Several reads,
''' GetThePassFails and clearPassFailField are limited to the shared g_rescueID, while
''' updateRescueGroupsRecord and the photo methods target externalID = g_animalID and UpdatePassFail
''' targets ID = g_recordID, so callers set those globals first. The passFail column acts as a work
''' marker: the two updateFromAnimals methods set it to "E", GetRescueGroupsRecords selects those
''' rows, UpdatePassFail and updateRescueGroupsRecord overwrite it, and clearPassFailField blanks it
''' for the whole rescue. Exceptions are caught and logged together with the query text and
''' connection string.
''' </summary>
Module rescueGroupsDB

	''' <summary>
	''' Returns the current rescue's animals whose available flag is 1, ordered by animalID, in a
	''' table named by dtAnimals. breed is aliased as species, so callers must read the column
	''' "species", not "breed". If the query throws, the error is logged and Nothing is returned.
	''' </summary>
	Public Function GetAnimals(dtAnimals As String) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			' The literal 1 is concatenated as text, so the clause reads "available = 1";
			' g_rescueID is also inserted unquoted, as a number.
			sqlQuery = "SELECT ID, animalName, animal, breed as species, gender, color, description, spayedOrNeutered FROM animals_Table WHERE rescueID = " & g_rescueID & " AND available = " & 1 & " ORDER BY animalID"
			ds = ExecuteDataSet(sqlQuery, dtAnimals, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: animalMilestoneDB.GetAnimals: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Adds one listing row built from a cRescueGroups object and returns the result of
	''' ExecuteNonQuery, or False when building or running the query throws.
	''' cultureSpecificDateFormat("USA") runs before the date is formatted, and dateEntered is then
	''' written in the fixed pattern yyyy-MM-dd HH:mm:ss, so a time of 2:05 PM is stored as
	''' 14:05:00. rescueID comes from the object rather than g_rescueID and goes in unquoted; every
	''' other value passes through sqlStr.
	''' </summary>
	Public Function InsertRescueGroupsRecord(rescueGroupsAnimal As cRescueGroups) As Boolean
		cultureSpecificDateFormat("USA")
		Dim sqlQuery As String = String.Empty
		Dim recordAdded As Boolean = False

		Try
			sqlQuery = "INSERT into rescueGroups_Table(rescueID, rescueAcronym, dateEntered, enteredBy, passFail, externalID, status, internalID, name, type, priBreed, secBreed, color, mix, sex, okwithdogs, okwithcats, okwithkids, declawed, housebroken, age, specialNeeds, altered, size, uptodate, color, pattern, coatLength, dsc, photo1, photo2, photo3, photo4)" & "VALUES(" & rescueGroupsAnimal.rescueID & " , " & sqlStr(rescueGroupsAnimal.rescueAcronym) & " , " & sqlStr(rescueGroupsAnimal.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " & sqlStr(rescueGroupsAnimal.enteredBy) & " , " & sqlStr(rescueGroupsAnimal.passFail) & " , " & sqlStr(rescueGroupsAnimal.externalID) & " , " & sqlStr(rescueGroupsAnimal.status) & " , " & sqlStr(rescueGroupsAnimal.internalID) & " , " & sqlStr(rescueGroupsAnimal.name) & " , " & sqlStr(rescueGroupsAnimal.type) & " , " & sqlStr(rescueGroupsAnimal.priBreed) & " , " & sqlStr(rescueGroupsAnimal.secBreed) & " , " & sqlStr(rescueGroupsAnimal.color) & " , " & sqlStr(rescueGroupsAnimal.mix) & " , " & sqlStr(rescueGroupsAnimal.sex) & " , " & sqlStr(rescueGroupsAnimal.okwithdogs) & " , " & sqlStr(rescueGroupsAnimal.okwithcats) & " , " & sqlStr(rescueGroupsAnimal.okwithkids) & " , " & sqlStr(rescueGroupsAnimal.declawed) & " , " & sqlStr(rescueGroupsAnimal.housebroken) & " , " & sqlStr(rescueGroupsAnimal.age) & " , " & sqlStr(rescueGroupsAnimal.specialNeeds) & " , " & sqlStr(rescueGroupsAnimal.altered) & " , " & sqlStr(rescueGroupsAnimal.size) & " , " & sqlStr(rescueGroupsAnimal.uptodate) & " , " & sqlStr(rescueGroupsAnimal.color) & " , " & sqlStr(rescueGroupsAnimal.pattern) & " , " & sqlStr(rescueGroupsAnimal.coatLength) & " , " & sqlStr(rescueGroupsAnimal.dsc) & " , " & sqlStr(rescueGroupsAnimal.photo1) & " , " & sqlStr(rescueGroupsAnimal.photo2) & " , " & sqlStr(rescueGroupsAnimal.photo3) & " , " & sqlStr(rescueGroupsAnimal.photo4) & ")"

			recordAdded = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.InsertRescueGroupsRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordAdded
	End Function

	''' <summary>
	''' Copies animal details into an existing listing row matched by externalID = s_animalID, which
	''' GetThePassFails shows to be the animals_Table ID. Besides sex, name, altered and type it
	''' writes dsc and priBreed, which updateFromAnimalsTable leaves alone. passFail is forced to
	''' "E" so the row shows up in GetRescueGroupsRecords. The WHERE clause does not test rescueID.
	''' </summary>
	Public Function updateFromAnimalsTableWithBreed(rescueGroupsAnimal As cRescueGroups, s_animalID As Integer) As Boolean
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			' Only the types "Dog" and "Cat" also write age; for any other type, such as "Rabbit",
			' the existing age value in the row is kept.
			Select Case rescueGroupsAnimal.type
				Case "Dog", "Cat"
					sqlQuery = "UPDATE rescueGroups_Table SET sex = " & sqlStr(rescueGroupsAnimal.sex) & " ,  name = " & sqlStr(rescueGroupsAnimal.name) & " ,  dsc = " & sqlStr(rescueGroupsAnimal.dsc) & " ,  passFail = " & sqlStr("E") & " ,  priBreed = " & sqlStr(rescueGroupsAnimal.priBreed) & " ,  age = " & sqlStr(rescueGroupsAnimal.age) & " ,  altered = " & sqlStr(rescueGroupsAnimal.altered) & " ,  type = " & sqlStr(rescueGroupsAnimal.type) & " WHERE externalID = " & s_animalID

				Case Else
					sqlQuery = "UPDATE rescueGroups_Table SET sex = " & sqlStr(rescueGroupsAnimal.sex) & " ,  name = " & sqlStr(rescueGroupsAnimal.name) & " ,  dsc = " & sqlStr(rescueGroupsAnimal.dsc) & " ,  passFail = " & sqlStr("E") & " ,  priBreed = " & sqlStr(rescueGroupsAnimal.priBreed) & " ,  altered = " & sqlStr(rescueGroupsAnimal.altered) & " ,  type = " & sqlStr(rescueGroupsAnimal.type) & " WHERE externalID = " & s_animalID

			End Select

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Same as updateFromAnimalsTableWithBreed but keeps the row's existing dsc and priBreed; it
	''' still marks passFail "E" and writes age only for "Dog" and "Cat".
	''' </summary>
	Public Function updateFromAnimalsTable(rescueGroupsAnimal As cRescueGroups, s_animalID As Integer) As Boolean
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			Select Case rescueGroupsAnimal.type
				Case "Dog", "Cat"
					sqlQuery = "UPDATE rescueGroups_Table SET sex = " & sqlStr(rescueGroupsAnimal.sex) & " ,  name = " & sqlStr(rescueGroupsAnimal.name) & " ,  passFail = " & sqlStr("E") & " ,  age = " & sqlStr(rescueGroupsAnimal.age) & " ,  altered = " & sqlStr(rescueGroupsAnimal.altered) & " ,  type = " & sqlStr(rescueGroupsAnimal.type) & " WHERE externalID = " & s_animalID

				Case Else
					sqlQuery = "UPDATE rescueGroups_Table SET sex = " & sqlStr(rescueGroupsAnimal.sex) & " ,  name = " & sqlStr(rescueGroupsAnimal.name) & " ,  passFail = " & sqlStr("E") & " ,  altered = " & sqlStr(rescueGroupsAnimal.altered) & " ,  type = " & sqlStr(rescueGroupsAnimal.type) & " WHERE externalID = " & s_animalID

			End Select

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Returns every column of the listing rows for this rescue whose externalID equals s_animalID,
	''' in a table named by dtRescueGroups; an empty table means that animal has no listing row yet.
	''' </summary>
	Public Function LookupAnimalRecord(dtRescueGroups As String, s_animalID As Integer) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroups_Table WHERE rescueID = " & g_rescueID & " AND externalID = " & s_animalID

			ds = ExecuteDataSet(sqlQuery, dtRescueGroups, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.LookupAnimalRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Fetches the description and breed (returned as species) for one animals_Table row, matched
	''' on its own ID and the current rescue.
	''' </summary>
	Public Function GetAnimalTableInfo(dtAnimalTableInfo As String, s_animalID As Integer) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT description, breed as species FROM animals_Table WHERE rescueID = " & g_rescueID & " AND ID = " & s_animalID

			ds = ExecuteDataSet(sqlQuery, dtAnimalTableInfo, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.GetAnimalTableInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Looks up one listing by the listing's own ID, not by externalID, and returns its editable
	''' fields. photo4 is aliased to its own name, so the column keeps the same name in the result.
	''' </summary>
	Public Function GetRescueGroupsInfo(dtRescueGroupsRecord As String, s_recordID As Integer) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT externalID, status, internalID, name, type, priBreed, secBreed, mix, sex, okwithdogs, okwithcats, okwithkids, declawed, housebroken, age, specialNeeds, altered, size, uptodate, color, pattern, coatLength,  dsc, photo1, photo2, photo3, photo4 as photo4 FROM rescueGroups_Table WHERE rescueGroups_Table.rescueID = " & g_rescueID & " And rescueGroups_Table.ID = " & s_recordID

			ds = ExecuteDataSet(sqlQuery, dtRescueGroupsRecord, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.GetRescueGroupsInfo: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Returns all listing rows for the current rescue that are marked "E", which are those touched
	''' by updateFromAnimalsTable or updateFromAnimalsTableWithBreed since passFail was last set to
	''' another value.
	''' </summary>
	Public Function GetRescueGroupsRecords(dtRescueGroupsRecords As String) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroups_Table WHERE passFail = " & sqlStr("E") & " AND rescueID = " & g_rescueID

			ds = ExecuteDataSet(sqlQuery, dtRescueGroupsRecords, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.GetRescueGroupsRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Stores s_passFail on the single listing whose ID equals g_recordID; the filter does not test
	''' rescueID, so g_recordID must already hold the intended listing's ID.
	''' </summary>
	Public Function UpdatePassFail(s_passFail As String) As Boolean
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET passFail = " & sqlStr(s_passFail) & " WHERE ID = " & g_recordID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.UpdatePassFail: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Writes the editable listing fields, passFail included, from rescueGroupsRecord to the row
	''' whose externalID equals g_animalID. It leaves name, sex, type, altered and internalID alone,
	''' since the updateFromAnimals methods set those. No rescueID test is applied, so every row
	''' with that externalID is changed.
	''' </summary>
	Public Function updateRescueGroupsRecord(rescueGroupsRecord As cRescueGroups) As Boolean
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET priBreed = " & sqlStr(rescueGroupsRecord.priBreed) & " ,  secBreed = " & sqlStr(rescueGroupsRecord.secBreed) & " ,  passFail = " & sqlStr(rescueGroupsRecord.passFail) & " ,  size = " & sqlStr(rescueGroupsRecord.size) & " ,  age = " & sqlStr(rescueGroupsRecord.age) & " ,  color = " & sqlStr(rescueGroupsRecord.color) & " ,  pattern = " & sqlStr(rescueGroupsRecord.pattern) & " ,  coatLength = " & sqlStr(rescueGroupsRecord.coatLength) & " ,  status = " & sqlStr(rescueGroupsRecord.status) & " ,  dsc = " & sqlStr(rescueGroupsRecord.dsc) & " ,  okwithdogs = " & sqlStr(rescueGroupsRecord.okwithdogs) & " ,  okwithcats = " & sqlStr(rescueGroupsRecord.okwithcats) & " ,  okwithkids = " & sqlStr(rescueGroupsRecord.okwithkids) & " ,  housebroken = " & sqlStr(rescueGroupsRecord.housebroken) & " ,  declawed = " & sqlStr(rescueGroupsRecord.declawed) & " ,  specialNeeds = " & sqlStr(rescueGroupsRecord.specialNeeds) & " ,  mix = " & sqlStr(rescueGroupsRecord.mix) & " ,  uptodate = " & sqlStr(rescueGroupsRecord.uptodate) & " ,  photo1 = " & sqlStr(rescueGroupsRecord.photo1) & " ,  photo2 = " & sqlStr(rescueGroupsRecord.photo2) & " ,  photo3 = " & sqlStr(rescueGroupsRecord.photo3) & " ,  photo4 = " & sqlStr(rescueGroupsRecord.photo4) & " WHERE externalID = " & g_animalID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Blanks passFail on every listing of the current rescue. Afterwards GetRescueGroupsRecords
	''' finds nothing until rows are marked "E" again, and GetThePassFails matches only rows that
	''' were given a new value.
	''' </summary>
	Public Function clearPassFailField() As Boolean
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET passFail = " & sqlStr("") & " WHERE rescueID = " & g_rescueID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.clearPassFailField: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Has no declared return type, so the Boolean comes back boxed as Object. It is True when
	''' rescueGroupsSpecies_Table has at least one row for the animal type s_type.
	''' </summary>
	Public Function checkAnimalType(s_type As String)
		Dim recordFound As Boolean = False
		Dim sqlQuery As String = String.Empty
		Dim ds As New DataSet

		Try
			sqlQuery = "SELECT * FROM rescueGroupsSpecies_Table WHERE animal = " & sqlStr(s_type)

			' The result table gets the fixed name "dtRescueGroupsAnimal", which the row count
			' below looks up by that same name.
			ds = ExecuteDataSet(sqlQuery, "dtRescueGroupsAnimal", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.checkAnimalType: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		' Zero rows gives False; any other count gives True, so three species rows for a type
		' still yields True.
		Select Case ds.Tables("dtRescueGroupsAnimal").Rows.Count
			Case 0
				recordFound = False
			Case Else
				recordFound = True
		End Select

		Return recordFound
	End Function

	''' <summary>
	''' Returns boxed True when rescueGroupsSpecies_Table has a row pairing the animal type s_type
	''' with the species s_Species, otherwise False.
	''' </summary>
	Public Function checkSpecies(s_type As String, s_Species As String)
		Dim recordFound As Boolean = False
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsSpecies_Table WHERE animal = " & sqlStr(s_type) & " AND species = " & sqlStr(s_Species)

			ds = ExecuteDataSet(sqlQuery, "dtRescueGroupsSpecies", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.checkSpecies: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		' The table name must match the literal given to ExecuteDataSet above; a count of 0 gives
		' False, and 1 or more gives True.
		Select Case ds.Tables("dtRescueGroupsSpecies").Rows.Count
			Case 0
				recordFound = False
			Case Else
				recordFound = True
		End Select

		Return recordFound
	End Function

	''' <summary>
	''' Returns boxed True when rescueGroupsPatterns_Table lists s_Pattern for the animal type
	''' s_type, otherwise False.
	''' </summary>
	Public Function checkPattern(s_type As String, s_Pattern As String)
		Dim recordFound As Boolean = False
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsPatterns_Table WHERE animal = " & sqlStr(s_type) & " AND pattern = " & sqlStr(s_Pattern)

			ds = ExecuteDataSet(sqlQuery, "dtRescueGroupsPattern", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.checkPattern: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		' The count is read from the table named "dtRescueGroupsPattern" in the DataSet; 0 rows
		' gives False, and any other count gives True.
		Select Case ds.Tables("dtRescueGroupsPattern").Rows.Count
			Case 0
				recordFound = False
			Case Else
				recordFound = True
		End Select

		Return recordFound
	End Function

	''' <summary>
	''' Returns boxed True when rescueGroupsColors_Table lists s_color for the animal type s_type,
	''' otherwise False.
	''' </summary>
	Public Function checkColor(s_type As String, s_color As String)
		Dim recordFound As Boolean = False
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsColors_Table WHERE animal = " & sqlStr(s_type) & " AND color = " & sqlStr(s_color)

			ds = ExecuteDataSet(sqlQuery, "dtRescueGroupsColor", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.checkColor: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		' The count is read from the table named "dtRescueGroupsColor" in the DataSet; 0 rows
		' gives False, and any other count gives True.
		Select Case ds.Tables("dtRescueGroupsColor").Rows.Count
			Case 0
				recordFound = False
			Case Else
				recordFound = True
		End Select

		Return recordFound
	End Function

	''' <summary>
	''' Returns every species row for one animal type. Both parameters are untyped and so are
	''' Object; g_animal here is the parameter, not a module-level value, and is passed through
	''' sqlStr. The result table always gets the literal name "dtAnimalSpecies".
	''' </summary>
	Public Function getAnimalSpecies(dtAnimalSpecies, g_animal)
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsSpecies_Table WHERE animal = " & sqlStr(g_animal)

			ds = ExecuteDataSet(sqlQuery, "dtAnimalSpecies", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.getAnimalSpecies: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Returns every color row allowed for the animal type in the parameter g_animal, in a table
	''' always named "dtAnimalColors". Nothing is returned if the query throws.
	''' </summary>
	Public Function getAnimalColors(dtAnimalColors, g_animal)
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsColors_Table WHERE animal = " & sqlStr(g_animal)

			ds = ExecuteDataSet(sqlQuery, "dtAnimalColors", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.getAnimalColors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Returns every pattern row allowed for the animal type in the parameter g_animal, in a table
	''' always named "dtAnimalPatterns". Nothing is returned if the query throws.
	''' </summary>
	Public Function getAnimalPatterns(dtAnimalPatterns, g_animal)
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT * FROM rescueGroupsPatterns_Table WHERE animal = " & sqlStr(g_animal)

			ds = ExecuteDataSet(sqlQuery, "dtAnimalPatterns", "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.getAnimalPatterns: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Lists the current rescue's listings whose passFail equals s_passFail, joined to
	''' animals_Table on externalID = animals_Table.ID, ordered by that ID. Name, type and gender
	''' come from the animal row, while status, breeds and dsc come from the listing. Because of the
	''' inner join, a listing with no matching animal row is left out.
	''' </summary>
	Public Function GetThePassFails(s_passFail As String, dtPassFails As String) As DataSet
		Dim sqlQuery As String = String.Empty
		Dim ds As DataSet = Nothing

		Try
			sqlQuery = "SELECT rescueGroups_Table.ID, rescueGroups_Table.externalID, rescueGroups_Table.status, animals_Table.animalName, animals_Table.animal, rescueGroups_Table.priBreed, rescueGroups_Table.secBreed, animals_Table.gender, rescueGroups_Table.dsc FROM rescueGroups_Table INNER JOIN animals_Table ON rescueGroups_Table.externalID = animals_Table.ID WHERE rescueGroups_Table.passFail = " & sqlStr(s_passFail) & " AND rescueGroups_Table.rescueID = " & g_rescueID & " ORDER BY animals_Table.ID"

			ds = ExecuteDataSet(sqlQuery, dtPassFails, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.GetThePassFails: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return ds
	End Function

	''' <summary>
	''' Sets photo1 on the listing whose externalID equals g_animalID and returns the
	''' ExecuteNonQuery result boxed as Object, or False if the query throws. The next three methods
	''' differ only in the photo column they write.
	''' </summary>
	Public Function updateRescueGroupsPhoto1Name(s_photoName)
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET photo1 = " & sqlStr(s_photoName) & " WHERE externalID = " & g_animalID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsPhoto1Name: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Same as updateRescueGroupsPhoto1Name but writes photo2, again matching externalID =
	''' g_animalID with no rescueID test.
	''' </summary>
	Public Function updateRescueGroupsPhoto2Name(s_photoName)
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET photo2 = " & sqlStr(s_photoName) & " WHERE externalID = " & g_animalID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsPhoto2Name: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Same as updateRescueGroupsPhoto1Name but writes photo3, again matching externalID =
	''' g_animalID with no rescueID test.
	''' </summary>
	Public Function updateRescueGroupsPhoto3Name(s_photoName)
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET photo3 = " & sqlStr(s_photoName) & " WHERE externalID = " & g_animalID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsPhoto3Name: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function

	''' <summary>
	''' Same as updateRescueGroupsPhoto1Name but writes photo4, again matching externalID =
	''' g_animalID with no rescueID test.
	''' </summary>
	Public Function UpdateRescueGroupsPhoto4Name(s_photoName)
		Dim sqlQuery As String = String.Empty
		Dim recordUpdated As Boolean = False

		Try
			sqlQuery = "UPDATE rescueGroups_Table SET photo4 = " & sqlStr(s_photoName) & " WHERE externalID = " & g_animalID

			recordUpdated = ExecuteNonQuery(sqlQuery, "")
		Catch ex As Exception
			WriteErrorLog("Error occurred: rescueGroupsDB.updateRescueGroupsPhoto4Name: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & sqlQuery & " : " & g_connShelterConnectionString)
		End Try

		Return recordUpdated
	End Function
End Module
