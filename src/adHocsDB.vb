''' <summary>
''' Reads whole shelter tables into DataSets and writes per-record UPDATE statements for animals,
''' health records, people, events, donations, behaviors, groups and milestones. Each Get function
''' runs a fixed SELECT * through DataAccess.ExecuteDataSet, passes its string argument straight
''' through, and returns Nothing if the call throws. Each Update...DBNull function builds a SET
''' clause from the object's fields that currently hold an empty value (String.Empty, False, a zero
''' or the 1900-01-01 date), trims the trailing separator, appends WHERE ID = the given id and runs
''' the text with DataAccess.ExecuteNonQuery. Exceptions raised inside each Try block are caught and
''' written to CommonHelper.WriteErrorLog together with the SQL text and
''' g_connShelterConnectionString. The function then returns its default result and does not
''' rethrow.
''' </summary>
Module adHocsDB
    ''' <summary>
    ''' Returns every row of animals_Table. The dtAnimals string is handed unchanged to
    ''' ExecuteDataSet as its second argument, and the third argument is always an empty string, as
    ''' in every other Get function here.
    ''' </summary>
    Public Function GetAnimals(dtAnimals As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsAnimals As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM animals_Table"
            ' strSQL is assigned inside the Try so that the catch block can log the statement that
            ' was actually attempted.
            dsAnimals = DataAccess.ExecuteDataSet(strSQL, dtAnimals, "")
        Catch ex As Exception
            ' The log line joins the message, the stack trace, a newline, the SQL text and
            ' g_connShelterConnectionString with " : " separators. A failure is only visible here,
            ' because nothing is rethrown.
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetAnimal: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        ' Stays Nothing when ExecuteDataSet throws, so callers must check for Nothing before
        ' reading tables from the result.
        Return dsAnimals
    End Function

    ''' <summary>
    ''' Builds "UPDATE animals_Table SET ... WHERE ID = animalId" from those animal fields that
    ''' equal their empty value, writing that empty value back. It returns True without a query when
    ''' no field qualifies, and False if building or running the statement throws.
    ''' </summary>
    Public Function UpdateAnimalDBNull(ByVal animal As cAnimals, animalId As Integer) As Boolean
        ' Runs before any date is formatted. The dates below use the fixed custom pattern
        ' yyyy-MM-dd rather than a culture's short date pattern.
        cultureSpecificDateFormat("USA")
        ' IIf returns Object, so CInt turns the chosen 1 or 0 into an Integer. These four values
        ' are computed before the Try block, so they read the animal's members outside the error
        ' handling.
        Dim litter = CInt(IIf(animal.litter.Equals(True), 1, 0))
        Dim available = CInt(IIf(animal.available.Equals(True), 1, 0))
        Dim spayedOrNeutered = CInt(IIf(animal.spayedOrNeutered.Equals(True), 1, 0))
        Dim Flag = CInt(IIf(animal.flag.Equals(True), 1, 0))
        ' Keeps False if an exception is caught, so a False result means either a failed statement
        ' or a logged exception.
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            ' Every clause added below has the form " name = value , ", ending in
            ' space-comma-space. The trim further down relies on that exact ending.
            Dim sFields As String = " SET"
            If animal IsNot Nothing Then
                ' The clause is added only when the field equals String.Empty. The value written
                ' is therefore whatever sqlStr returns for an empty string. Fields holding real
                ' text are left out of the statement.
                If animal.animal.Equals(String.Empty) Then
                    sFields += " animal = " + sqlStr(animal.animal) + " , "
                End If
                If animal.animalName.Equals(String.Empty) Then
                    sFields += " animalName = " + sqlStr(animal.animalName) + " , "
                End If
                ' Only reached when litter is False, so the litter value computed above is 0 here.
                ' The same holds for available, spayedOrNeutered and flag.
                If animal.litter.Equals(False) Then
                    sFields += " litter = " + CStr(litter) + " , "
                End If
                If animal.litterName.Equals(String.Empty) Then
                    sFields += " litterName = " + sqlStr(animal.litterName) + " , "
                End If
                If animal.available.Equals(False) Then
                    sFields += " available = " + CStr(available) + " , "
                End If
                If animal.breed.Equals(String.Empty) Then
                    sFields += " breed = " + sqlStr(animal.breed) + " , "
                End If
                If animal.color.Equals(String.Empty) Then
                    sFields += " color = " + sqlStr(animal.color) + " , "
                End If
                ' #1/1/1900# serves as the empty date. When dateOfBirth equals it, the clause
                ' writes sqlStr("1900-01-01"). Any other date, including one with a time part on
                ' that day, is skipped, because Equals compares the full DateTime.
                If animal.dateOfBirth.Equals(#1/1/1900#) Then
                    sFields += " dateOfBirth = " + sqlStr(animal.dateOfBirth.ToString("yyyy-MM-dd")) + " , "
                End If
                If animal.gender.Equals(String.Empty) Then
                    sFields += " gender = " + sqlStr(animal.gender) + " , "
                End If
                If animal.spayedOrNeutered.Equals(False) Then
                    sFields += " spayedOrNeutered = " + CStr(spayedOrNeutered) + " , "
                End If
                If animal.lastMilestone.Equals(String.Empty) Then
                    sFields += " lastMilestone = " + sqlStr(animal.lastMilestone) + " , "
                End If
                If animal.lastMilestoneDate.Equals(#1/1/1900#) Then
                    sFields += " lastMilestoneDate = " + sqlStr(animal.lastMilestoneDate.ToString("yyyy-MM-dd")) + " , "
                End If
                If animal.description.Equals(String.Empty) Then
                    sFields += " description = " + sqlStr(animal.description) + " , "
                End If
                If animal.otherIDNo.Equals(String.Empty) Then
                    sFields += " otherIDNo = " + sqlStr(animal.otherIDNo) + " , "
                End If
                If animal.flag.Equals(False) Then
                    sFields += " flag = " + CStr(Flag) + " , "
                End If
                If animal.flagReason.Equals(String.Empty) Then
                    sFields += " flagReason = " + sqlStr(animal.flagReason) + " , "
                End If

            End If

            ' With no qualifying field, sFields is still exactly " SET". The function returns True
            ' without touching the database, so True alone does not show that a row was updated.
            If sFields.Equals(" SET") Then
                Return True
            End If

            ' Drops the last two characters ", " and leaves one trailing space. For example, " SET
            ' breed = X , " becomes " SET breed = X ", which joins cleanly with " WHERE ID = 7".
            sFields = sFields.Substring(0, sFields.Length - 2)

            ' The & operator converts animalId to its decimal text, so an id of 42 gives "...
            ' WHERE ID = 42". The SET text must already start with a space because nothing
            ' separates it from the table name.
            strSQL = "UPDATE animals_Table" + sFields + " WHERE ID = " & animalId
            ' The ExecuteNonQuery result is stored in a Boolean, so whatever that method returns
            ' becomes the success flag passed back to the caller.
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            ' Logs strSQL even when the failure happens before the statement is finished. In that
            ' case strSQL is still String.Empty.
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateAnimalDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Returns every row of animalHealth_Table in the same way as GetAnimals. The string argument
    ''' is passed through and Nothing is returned on error.
    ''' </summary>
    Public Function GetAnimalsHealth(dtAnimalHealthRecord As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsAnimalHealthRecord As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM animalHealth_Table"
            dsAnimalHealthRecord = DataAccess.ExecuteDataSet(strSQL, dtAnimalHealthRecord, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetAnimalsHealth: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsAnimalHealthRecord
    End Function

    ''' <summary>
    ''' Updates one animalHealth_Table row whose ID is the animalId argument. The argument is
    ''' matched against the health table's own ID column, not against the animalID column written
    ''' below.
    ''' </summary>
    Public Function UpdateAnimalHealthDBNull(ByVal animalHealth As cAnimalHealth, animalId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty
        ' Maps reminder to 1 or 0 before the Try block, like the flag conversions in the other
        ' update functions.
        Dim reminder = CInt(IIf(animalHealth.reminder.Equals(True), 1, 0))

        Try

            ' Unlike the other update functions, this one has no early return for an empty SET
            ' clause. The two unconditional date clauses below guarantee at least two assignments.
            Dim sFields As String = " SET"
            If animalHealth IsNot Nothing Then
                ' Equals on a number compares type as well as value, so the Short literal 0S
                ' matches only if sortOrder is itself a Short holding zero. The same rule applies
                ' to the 0, 0L, 0.0 and 0D literals used elsewhere in this module.
                If animalHealth.sortOrder.Equals(0S) Then
                    sFields += " sortOrder = " + CStr(animalHealth.sortOrder) + " , "
                End If
                If animalHealth.SOAPRecordID.Equals(0) Then
                    sFields += " SOAPRecordID = " + CStr(animalHealth.SOAPRecordID) + " , "
                End If
                If animalHealth.animalID.Equals(0) Then
                    sFields += " animalID = " + CStr(animalHealth.animalID) + " , "
                End If
                If animalHealth.animalName.Equals(String.Empty) Then
                    sFields += " animalName = " + sqlStr(animalHealth.animalName) + " , "
                End If
                If animalHealth.type.Equals(String.Empty) Then
                    sFields += " type = " + sqlStr(animalHealth.type) + " , "
                End If
                ' Compares weight with the Double 0.0. When it matches, CStr turns zero into "0"
                ' with no quotes or sqlStr wrapping.
                If animalHealth.weight.Equals(0.0) Then
                    sFields += " weight = " + CStr(animalHealth.weight) + " , "
                End If
                If animalHealth.vaccine.Equals(String.Empty) Then
                    sFields += " vaccine = " + sqlStr(animalHealth.vaccine) + " , "
                End If
                If animalHealth.lstboxText.Equals(String.Empty) Then
                    sFields += " lstboxText = " + sqlStr(animalHealth.lstboxText) + " , "
                End If
                If animalHealth.kind.Equals(String.Empty) Then
                    sFields += " kind = " + sqlStr(animalHealth.kind) + " , "
                End If
                If animalHealth.reminder.Equals(False) Then
                    sFields += " reminder = " + CStr(reminder) + " , "
                End If
                If animalHealth.recordIDForReminder.Equals(0) Then
                    sFields += " recordIDForReminder = " + CStr(animalHealth.recordIDForReminder) + " , "
                End If
                ' actionDate and dueDate are written on every call, whatever their value. Each is
                ' formatted as yyyy-MM-dd, so 5 March 2024 becomes sqlStr("2024-03-05").
                sFields += " actionDate = " + sqlStr(animalHealth.actionDate.ToString("yyyy-MM-dd")) + " , "
                sFields += " dueDate = " + sqlStr(animalHealth.dueDate.ToString("yyyy-MM-dd")) + " , "
                If animalHealth.subjective.Equals(String.Empty) Then
                    sFields += " subjective = " + sqlStr(animalHealth.subjective) + " , "
                End If
                If animalHealth.objective.Equals(String.Empty) Then
                    sFields += " objective = " + sqlStr(animalHealth.objective) + " , "
                End If
                If animalHealth.assessment.Equals(String.Empty) Then
                    sFields += " assessment = " + sqlStr(animalHealth.assessment) + " , "
                End If
                If animalHealth.soapPlan.Equals(String.Empty) Then
                    sFields += " soapPlan = " + sqlStr(animalHealth.soapPlan) + " , "
                End If

                If animalHealth.vaccineManufacturer.Equals(String.Empty) Then
                    sFields += " vaccineManufacturer = " + sqlStr(animalHealth.vaccineManufacturer) + " , "
                End If
                If animalHealth.vaccineSerialNumber.Equals(String.Empty) Then
                    sFields += " vaccineSerialNumber = " + sqlStr(animalHealth.vaccineSerialNumber) + " , "
                End If
                ' vaccineExpirationDate follows the same 1900-01-01 rule as the other optional
                ' dates. Only that exact value is written, and it is written as "1900-01-01".
                If animalHealth.vaccineExpirationDate.Equals(#1/1/1900#) Then
                    sFields += " vaccineExpirationDate = " + sqlStr(animalHealth.vaccineExpirationDate.ToString("yyyy-MM-dd")) + " , "
                End If
                If animalHealth.tagNumber.Equals(String.Empty) Then
                    sFields += " tagNumber = " + sqlStr(animalHealth.tagNumber) + " , "
                End If
                If animalHealth.administeredLocation.Equals(String.Empty) Then
                    sFields += " administeredLocation = " + sqlStr(animalHealth.administeredLocation) + " , "
                End If
                If animalHealth.administeredDepth.Equals(String.Empty) Then
                    sFields += " administeredDepth = " + sqlStr(animalHealth.administeredDepth) + " , "
                End If
                If animalHealth.veterinarian.Equals(String.Empty) Then
                    sFields += " veterinarian = " + sqlStr(animalHealth.veterinarian) + " , "
                End If
                If animalHealth.clinic.Equals(String.Empty) Then
                    sFields += " clinic = " + sqlStr(animalHealth.clinic) + " , "
                End If
                If animalHealth.administeredBy.Equals(String.Empty) Then
                    sFields += " administeredBy = " + sqlStr(animalHealth.administeredBy) + " , "
                End If
                If animalHealth.results.Equals(String.Empty) Then
                    sFields += " results = " + sqlStr(animalHealth.results) + " , "
                End If
                If animalHealth.microchipNumber.Equals(String.Empty) Then
                    sFields += " microchipNumber = " + sqlStr(animalHealth.microchipNumber) + " , "
                End If
                If animalHealth.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(animalHealth.notes) + " , "
                End If
            End If

            ' Trims the final ", " as in the other update functions. Because the two date clauses
            ' always precede it, the text cannot be just " SET" here.
            sFields = sFields.Substring(0, sFields.Length - 2)

            strSQL = "UPDATE animalHealth_Table" + sFields + " WHERE ID = " & animalId
            ' Returns the converted ExecuteNonQuery result. There is no True short-circuit in this
            ' function.
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateAnimalHealthDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Returns every row of people_Table. The logged label reads GetPeople, which is the text to
    ''' search for in the error log.
    ''' </summary>
    Public Function GetPeoples(dtPeople As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsPeople As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM people_Table"
            dsPeople = DataAccess.ExecuteDataSet(strSQL, dtPeople, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetPeople: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsPeople
    End Function

    ''' <summary>
    ''' Same pattern as UpdateAnimalDBNull for people_Table. cultureSpecificDateFormat is not called
    ''' here because no date field is written.
    ''' </summary>
    Public Function UpdatePeopleDBNull(ByVal person As cPeople, peopleId As Integer) As Boolean
        ' The mailList, rescue, hospital and flag values are each 1 or 0. Each is used only inside
        ' a branch that requires the field to be False, so 0 is what gets written.
        Dim mailList = CInt(IIf(person.mailList.Equals(True), 1, 0))
        Dim rescue = CInt(IIf(person.rescue.Equals(True), 1, 0))
        Dim hospital = CInt(IIf(person.hospital.Equals(True), 1, 0))
        Dim Flag = CInt(IIf(person.flag.Equals(True), 1, 0))
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            Dim sFields As String = " SET"
            If person IsNot Nothing Then
                ' firstName, like every text field here, is included only when it equals
                ' String.Empty. A person with all text filled and all flags True produces no
                ' clauses.
                If person.firstName.Equals(String.Empty) Then
                    sFields += " firstName = " + sqlStr(person.firstName) + " , "
                End If
                If person.MI.Equals(String.Empty) Then
                    sFields += " MI = " + sqlStr(person.MI) + " , "
                End If
                If person.lastName.Equals(String.Empty) Then
                    sFields += " lastName = " + sqlStr(person.lastName) + " , "
                End If
                If person.street.Equals(String.Empty) Then
                    sFields += " street = " + sqlStr(person.street) + " , "
                End If
                If person.city.Equals(String.Empty) Then
                    sFields += " city = " + sqlStr(person.city) + " , "
                End If
                If person.state.Equals(String.Empty) Then
                    sFields += " state = " + sqlStr(person.state) + " , "
                End If
                If person.zip.Equals(String.Empty) Then
                    sFields += " zip = " + sqlStr(person.zip) + " , "
                End If
                If person.phone.Equals(String.Empty) Then
                    sFields += " phone = " + sqlStr(person.phone) + " , "
                End If
                If person.otherPhone.Equals(String.Empty) Then
                    sFields += " otherPhone = " + sqlStr(person.otherPhone) + " , "
                End If
                If person.email.Equals(String.Empty) Then
                    sFields += " email = " + sqlStr(person.email) + " , "
                End If
                ' mailList and reasonForMailListExclusion are tested independently, so either one
                ' can be written without the other.
                If person.mailList.Equals(False) Then
                    sFields += " mailList = " + CStr(mailList) + " , "
                End If
                If person.reasonForMailListExclusion.Equals(String.Empty) Then
                    sFields += " reasonForMailListExclusion = " + sqlStr(person.reasonForMailListExclusion) + " , "
                End If
                If person.website.Equals(String.Empty) Then
                    sFields += " website = " + sqlStr(person.website) + " , "
                End If
                If person.contact.Equals(String.Empty) Then
                    sFields += " contact = " + sqlStr(person.contact) + " , "
                End If
                If person.rescueContact.Equals(String.Empty) Then
                    sFields += " rescueContact = " + sqlStr(person.rescueContact) + " , "
                End If
                If person.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(person.notes) + " , "
                End If
                If person.street2.Equals(String.Empty) Then
                    sFields += " street2 = " + sqlStr(person.street2) + " , "
                End If
                If person.entityType.Equals(String.Empty) Then
                    sFields += " entityType = " + sqlStr(person.entityType) + " , "
                End If
                If person.flag.Equals(False) Then
                    sFields += " flag = " + CStr(Flag) + " , "
                End If
                If person.flagReason.Equals(String.Empty) Then
                    sFields += " flagReason = " + sqlStr(person.flagReason) + " , "
                End If
                If person.hospital.Equals(False) Then
                    sFields += " hospital = " + CStr(hospital) + " , "
                End If
                If person.rescue.Equals(False) Then
                    sFields += " rescue = " + CStr(rescue) + " , "
                End If
            End If

            ' Returns True with no database call when nothing qualifies. This also happens when
            ' person is Nothing inside the Try, although the member reads above the Try run first.
            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            ' The final text has the form "UPDATE people_Table SET a = x , b = y WHERE ID = n",
            ' with a single space before WHERE left over from the trim.
            strSQL = "UPDATE people_Table" + sFields + " WHERE ID = " & peopleId
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdatePeopleDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Returns every row of events_Table. The string argument is passed through and Nothing is
    ''' returned on error.
    ''' </summary>
    Public Function GetEvents(dtEvent As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsEvent As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM events_Table"
            dsEvent = DataAccess.ExecuteDataSet(strSQL, dtEvent, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetEvents: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsEvent
    End Function

    ''' <summary>
    ''' Updates one events_Table row. This function reads no member of events before the Try block,
    ''' so a Nothing argument leaves sFields at " SET" and it returns True without a query.
    ''' </summary>
    Public Function UpdateEventDBNull(ByVal events As cEvent, eventId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            Dim sFields As String = " SET"
            If events IsNot Nothing Then
                If events.eventName.Equals(String.Empty) Then
                    sFields += " eventName = " + sqlStr(events.eventName) + " , "
                End If
                ' eventDate is written only when it equals the 1900-01-01 date, formatted as
                ' sqlStr("1900-01-01").
                If events.eventDate.Equals(#1/1/1900#) Then
                    sFields += " eventDate = " + sqlStr(events.eventDate.ToString("yyyy-MM-dd")) + " , "
                End If
                If events.location.Equals(String.Empty) Then
                    sFields += " location = " + sqlStr(events.location) + " , "
                End If
                If events.city.Equals(String.Empty) Then
                    sFields += " city = " + sqlStr(events.city) + " , "
                End If
                If events.state.Equals(String.Empty) Then
                    sFields += " state = " + sqlStr(events.state) + " , "
                End If
                If events.zip.Equals(String.Empty) Then
                    sFields += " zip = " + sqlStr(events.zip) + " , "
                End If
                If events.lead.Equals(String.Empty) Then
                    sFields += " lead = " + sqlStr(events.lead) + " , "
                End If
                If events.contact.Equals(String.Empty) Then
                    sFields += " contact = " + sqlStr(events.contact) + " , "
                End If
                If events.phone.Equals(String.Empty) Then
                    sFields += " phone = " + sqlStr(events.phone) + " , "
                End If
                If events.email.Equals(String.Empty) Then
                    sFields += " email = " + sqlStr(events.email) + " , "
                End If
                If events.website.Equals(String.Empty) Then
                    sFields += " website = " + sqlStr(events.website) + " , "
                End If
                If events.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(events.notes) + " , "
                End If
            End If

            ' Covers both a Nothing argument and an event whose fields are all non-empty, so the
            ' caller receives True in both cases.
            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            strSQL = "UPDATE events_Table" + sFields + " WHERE ID = " & eventId
            ' ExecuteNonQuery is called with an empty second argument, matching every other update
            ' in this module.
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateEventDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Returns every row of donations_Table. The string argument is passed through and Nothing is
    ''' returned on error.
    ''' </summary>
    Public Function GetDonations(dtDonations As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsDonations As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM donations_Table"
            dsDonations = DataAccess.ExecuteDataSet(strSQL, dtDonations, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetDonations: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsDonations
    End Function

    ''' <summary>
    ''' Updates one donations_Table row from the donation's empty-valued fields. Both dates use the
    ''' 1900-01-01 rule, and all three Boolean fields are written as 0 when False.
    ''' </summary>
    Public Function UpdateDonationDBNull(ByVal donation As cDonations, donationId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim electronic = CInt(IIf(donation.electronic.Equals(True), 1, 0))
        Dim InKind = CInt(IIf(donation.inKind.Equals(True), 1, 0))
        Dim ThankYou = CInt(IIf(donation.thankYou.Equals(True), 1, 0))
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try
            Dim sFields As String = " SET"
            If donation IsNot Nothing Then
                ' The literal 0L is a Long, so this branch matches only when personID is a Long
                ' zero. It then writes the text "0" unquoted.
                If donation.personID.Equals(0L) Then
                    sFields += " personID = " + CStr(donation.personID) + " , "
                End If
                If donation.donationDate.Equals(#1/1/1900#) Then
                    sFields += " donationDate = " + sqlStr(donation.donationDate.ToString("yyyy-MM-dd")) + " , "
                End If
                ' Decimal.Zero matches a zero amount regardless of its scale, because Decimal
                ' equality compares value. CStr then writes the digits unquoted, for example "0"
                ' or "0.00", following the current culture.
                If donation.amount.Equals(Decimal.Zero) Then
                    sFields += " amount = " + CStr(donation.amount) + " , "
                End If
                If donation.electronic.Equals(False) Then
                    sFields += " electronic = " + CStr(electronic) + " , "
                End If
                If donation.thankYou.Equals(False) Then
                    sFields += " thankYou = " + CStr(ThankYou) + " , "
                End If
                If donation.inKind.Equals(False) Then
                    sFields += " inKind = " + CStr(InKind) + " , "
                End If
                If donation.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(donation.notes) + " , "
                End If
                ' thankYouDate is independent of the thankYou flag above, so either one can be
                ' written alone.
                If donation.thankYouDate.Equals(#1/1/1900#) Then
                    sFields += " thankYouDate = " + sqlStr(donation.thankYouDate.ToString("yyyy-MM-dd")) + " , "
                End If
            End If

            ' No qualifying field, or a Nothing donation reaching this point, gives True without a
            ' query.
            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            strSQL = "UPDATE donations_Table" + sFields + " WHERE ID = " & donationId
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateDonationDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function


    ''' <summary>
    ''' Returns every row of behaviors_Table. The string argument is passed through and Nothing is
    ''' returned on error.
    ''' </summary>
    Public Function GetBehaviors(dtBehaviors As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsBehaviors As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM behaviors_Table"
            dsBehaviors = DataAccess.ExecuteDataSet(strSQL, dtBehaviors, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetBehaviors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsBehaviors
    End Function

    ''' <summary>
    ''' Handles only the animal and behavior text columns. Like UpdateEventDBNull, it reads no
    ''' member before the Try block, so Nothing yields True without a query.
    ''' </summary>
    Public Function UpdateBehaviorDBNull(behavior As cBehavior, behaviorId As Integer) As Boolean
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            Dim sFields As String = " SET"
            If behavior IsNot Nothing Then
                ' Only an empty animal string is written back. For example, animal = "" and
                ' behavior = "Shy" produce " SET animal = " followed by sqlStr("") and " , ".
                If behavior.animal.Equals(String.Empty) Then
                    sFields += " animal = " + sqlStr(behavior.animal) + " , "
                End If
                If behavior.behavior.Equals(String.Empty) Then
                    sFields += " behavior = " + sqlStr(behavior.behavior) + " , "
                End If
            End If

            ' When both strings are non-empty, nothing qualifies and the function returns True.
            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            ' After the trim, a single clause gives "UPDATE behaviors_Table SET animal = ... WHERE
            ' ID = n".
            strSQL = "UPDATE behaviors_Table" + sFields + " WHERE ID = " & behaviorId
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateBehaviorDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Returns every row of groups_Table. The string argument is passed through and Nothing is
    ''' returned on error.
    ''' </summary>
    Public Function GetGroups(dtGroups As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsGroups As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM groups_Table"
            dsGroups = DataAccess.ExecuteDataSet(strSQL, dtGroups, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetGroups: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsGroups
    End Function

    ''' <summary>
    ''' Updates one groups_Table row. dateActive and dateInactive each follow the 1900-01-01 rule on
    ''' their own, and active is written as 0 only when it is False.
    ''' </summary>
    Public Function UpdateGroupDBNull(ByVal group As cGroups, groupId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim active = CInt(IIf(group.active.Equals(True), 1, 0))
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            Dim sFields As String = " SET"
            If group IsNot Nothing Then
                If group.dateActive.Equals(#1/1/1900#) Then
                    sFields += " dateActive = " + sqlStr(group.dateActive.ToString("yyyy-MM-dd")) + " , "
                End If
                If group.dateInactive.Equals(#1/1/1900#) Then
                    sFields += " dateInactive = " + sqlStr(group.dateInactive.ToString("yyyy-MM-dd")) + " , "
                End If
                If group.groupName.Equals(String.Empty) Then
                    sFields += " groupName = " + sqlStr(group.groupName) + " , "
                End If
                ' The parentheses make no difference to the test. The branch runs only for active
                ' = False, so the value written is always 0.
                If (group.active.Equals(False)) Then
                    sFields += " active = " + CStr(active) + " , "
                End If
                If group.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(group.notes) + " , "
                End If
            End If

            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            strSQL = "UPDATE groups_Table" + sFields + " WHERE ID = " & groupId
            ' The groupId is converted with & exactly as the ids in the other update functions
            ' are.
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateGroupDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Returns every row of animalMilestones_Table. The string argument is passed through and
    ''' Nothing is returned on error.
    ''' </summary>
    Public Function GetAnimalMilestones(dtAnimalMilestones As String) As DataSet
        Dim strSQL As String = String.Empty
        Dim dsAnimalMilestones As DataSet = Nothing
        Try
            strSQL = "SELECT * FROM animalMilestones_Table"
            dsAnimalMilestones = DataAccess.ExecuteDataSet(strSQL, dtAnimalMilestones, "")
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.GetAnimalMilestones: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return dsAnimalMilestones
    End Function

    ''' <summary>
    ''' Updates one animalMilestones_Table row from the milestone's empty-valued fields. These are
    ''' text, two Integer-compared ids, fee, amount, latitude, longitude, two dates and
    ''' actualBirthDate.
    ''' </summary>
    Public Function UpdateAnimalMilestoneDBNull(ByVal animalMilestone As cAnimalMilestones, animalMilestoneId As Integer) As Boolean
        cultureSpecificDateFormat("USA")
        Dim actualBirthDate = CInt(IIf(animalMilestone.actualBirthDate.Equals(True), 1, 0))
        Dim retVal As Boolean = False
        Dim strSQL As String = String.Empty

        Try

            Dim sFields As String = " SET"
            If animalMilestone IsNot Nothing Then
                If animalMilestone.milestoneDate.Equals(#1/1/1900#) Then
                    sFields += " milestoneDate = " + sqlStr(animalMilestone.milestoneDate.ToString("yyyy-MM-dd")) + " , "
                End If
                If animalMilestone.milestoneType.Equals(String.Empty) Then
                    sFields += " milestoneType = " + sqlStr(animalMilestone.milestoneType) + " , "
                End If
                ' personID and animalID are compared with the Integer literal 0 and written as the
                ' unquoted text "0" when they match.
                If animalMilestone.personID.Equals(0) Then
                    sFields += " personID = " + CStr(animalMilestone.personID) + " , "
                End If
                If animalMilestone.animalID.Equals(0) Then
                    sFields += " animalID = " + CStr(animalMilestone.animalID) + " , "
                End If
                If animalMilestone.animal.Equals(String.Empty) Then
                    sFields += " animal = " + sqlStr(animalMilestone.animal) + " , "
                End If
                If animalMilestone.animalName.Equals(String.Empty) Then
                    sFields += " animalName = " + sqlStr(animalMilestone.animalName) + " , "
                End If
                If animalMilestone.howAcquired.Equals(String.Empty) Then
                    sFields += " howAcquired = " + sqlStr(animalMilestone.howAcquired) + " , "
                End If
                If animalMilestone.otherRescue.Equals(String.Empty) Then
                    sFields += " otherRescue = " + sqlStr(animalMilestone.otherRescue) + " , "
                End If
                If animalMilestone.otherRescueIDNo.Equals(String.Empty) Then
                    sFields += " otherRescueIDNo = " + sqlStr(animalMilestone.otherRescueIDNo) + " , "
                End If
                ' fee is compared with 0D and, unlike amount below, its CStr text is passed
                ' through sqlStr before being placed in the statement.
                If animalMilestone.fee.Equals(0D) Then
                    sFields += " fee = " + sqlStr(CStr(animalMilestone.fee)) + " , "
                End If
                If animalMilestone.amount.Equals(Decimal.Zero) Then
                    sFields += " amount = " + CStr(animalMilestone.amount) + " , "
                End If
                If animalMilestone.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(animalMilestone.notes) + " , "
                End If
                If animalMilestone.whereFound.Equals(String.Empty) Then
                    sFields += " whereFound = " + sqlStr(animalMilestone.whereFound) + " , "
                End If
                ' latitude and longitude are compared with the Double 0.0 and each is tested
                ' separately. A point where only one coordinate is zero writes just that
                ' coordinate.
                If animalMilestone.latitude.Equals(0.0) Then
                    sFields += " latitude = " + CStr(animalMilestone.latitude) + " , "
                End If
                If animalMilestone.longitude.Equals(0.0) Then
                    sFields += " longitude = " + CStr(animalMilestone.longitude) + " , "
                End If
                If animalMilestone.strandDate.Equals(#1/1/1900#) Then
                    sFields += " strandDate = " + sqlStr(animalMilestone.strandDate.ToString("yyyy-MM-dd")) + " , "
                End If
                If animalMilestone.problem.Equals(String.Empty) Then
                    sFields += " problem = " + sqlStr(animalMilestone.problem) + " , "
                End If
                If animalMilestone.notes.Equals(String.Empty) Then
                    sFields += " notes = " + sqlStr(animalMilestone.notes) + " , "
                End If
                ' actualBirthDate is a Boolean here. When it is False, the precomputed value 0 is
                ' written.
                If animalMilestone.actualBirthDate.Equals(False) Then
                    sFields += " actualBirthDate = " + CStr(actualBirthDate) + " , "
                End If
            End If

            If sFields.Equals(" SET") Then
                Return True
            End If

            sFields = sFields.Substring(0, sFields.Length - 2)

            ' Statement shape: "UPDATE animalMilestones_Table SET ... WHERE ID = " followed by the
            ' animalMilestoneId text.
            strSQL = "UPDATE animalMilestones_Table" + sFields + " WHERE ID = " & animalMilestoneId
            retVal = DataAccess.ExecuteNonQuery(strSQL, "")

        Catch ex As Exception
            ' Logs under the UpdateAnimalMilestoneDBNull label. The caller then receives False,
            ' because retVal is left unchanged.
            CommonHelper.WriteErrorLog("Error occurred: adHocsDB.UpdateAnimalMilestoneDBNull: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & strSQL & " : " & g_connShelterConnectionString)
        End Try
        Return retVal
    End Function

End Module
