''' <summary>
''' Most routines catch their own exceptions, log the message, stack trace and SQL, and return
''' Nothing, False, 0 or an empty string instead of throwing, so callers must check the result. A dt
''' parameter names the DataTable the result is stored under; read it back with Tables(thatName).
''' Numeric arguments are concatenated into the SQL text, and text arguments go through sqlStr.
''' </summary>
Module eventsDB

    Public Function GetTheEventList(ByVal dtEvents As String) As DataSet

        'DESCRIPTION:   This function pulls the events and returns them in descending order by event date.  The zero-record
        '               is the event entered last in case additional work is required on an event already entered (note: only
        '               the last event is required to be looked at by the loading functions).

        Dim s_SQL As String = String.Empty
        Dim ds_Events As DataSet = Nothing

        Try

            ' Rows are sorted by event date, newest first. InsertEvent and UpdateEvent write
            ' eventDate as yyyy-MM-dd text, and text in that layout sorts in calendar order.
            s_SQL = "SELECT ID, " &
                        " eventName," &
                        " eventDate," &
                        " location," &
                        " notes" &
                        " FROM events_Table" &
                        " WHERE rescueID = " & g_rescueID &
                        " ORDER BY eventDate DESC"

            ds_Events = DataAccess.ExecuteDataSet(s_SQL, dtEvents, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetTheEventList: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetTheEventList = ds_Events

    End Function

    Public Function GetTheNewestEventEntered(ByVal dtEvents As String) As Integer

        'DESCRIPTION:   This function pulls the events and returns them in descending order by event ID.  The first record
        '               is the most recent/newest event added

        Dim s_SQL As String = String.Empty
        Dim ds_Events As DataSet = Nothing

        Try

            ' This relies on SQLite giving each new row a larger ID than any existing one. After a
            ' successful InsertEvent, row zero is that new event, whatever its event date.
            s_SQL = "SELECT ID FROM events_Table WHERE rescueID = " & g_RescueID & " ORDER BY ID DESC"

            ds_Events = DataAccess.ExecuteDataSet(s_SQL, dtEvents, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetTheNewestEventEntered: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        ' No events for this rescue shows a message and returns 0. Callers must treat 0 as "no
        ' event found".
        If ds_Events.Tables(dtEvents).Rows.Count > 0 Then
            GetTheNewestEventEntered = CInt(ds_Events.Tables(dtEvents).Rows(0).Item("ID"))
            Exit Function
        End If

        MessageBox.Show("Error Occurred, contact ZALRINIX")
        GetTheNewestEventEntered = 0

    End Function

    ''' <summary>
    ''' This returns 0 when no row matches or the query fails. The caller cannot tell those two
    ''' cases apart.
    ''' </summary>
    Public Function GetEventID(dtEventID As String, s_recordID As Integer) As Integer

        'DESCRIPTION:   Provided with an EventsPersonnel ID, this function retrieves the corresponding event ID

        Dim i_return As Integer = 0
        Dim s_SQL As String = String.Empty

        Try

            s_SQL = "SELECT eventID FROM eventsPersonnel_Table WHERE ID = " & s_recordID
            Dim ds_return As DataSet = DataAccess.ExecuteDataSet(s_SQL, dtEventID, "")
            i_return = CInt(ds_return.Tables("dtEventID").Rows(0).Item("eventID"))

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventID: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventID = i_return

    End Function

    ''' <summary>
    ''' This returns an empty string when the ID matches nothing or the query fails.
    ''' </summary>
    Public Function GetEventName(dtEvent As String, eventID As Integer) As String

        'DESCRIPTION:   This function pulls the name of the event given the event id sent to this.

        Dim s_SQL As String = String.Empty
        Dim ds_Event As DataSet = Nothing

        Try

            ' The row is matched on ID alone, without a rescueID condition.
            s_SQL = "SELECT eventName FROM events_Table WHERE ID = " & eventID
            ds_Event = DataAccess.ExecuteDataSet(s_SQL, dtEvent, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventName: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        If ds_Event IsNot Nothing AndAlso ds_Event.Tables(dtEvent).Rows.Count > 0 Then
            GetEventName = CStr(ds_Event.Tables(dtEvent).Rows(0).Item("eventName"))
            Exit Function
        End If

        GetEventName = String.Empty

    End Function

    Public Function GetEventPersonnelRecord(ByVal dtEventPersonnelRecord As String, ByVal g_recordID As Integer) As DataSet

        'DESCRIPTION:   Given the EventsPersonnel ID for a given record, this function returns a data set containing all data corresponding
        '               to that unique record.

        Dim s_SQL As String = String.Empty
        Dim ds_EventPersonnelRecord As DataSet = Nothing

        Try

            s_SQL = "SELECT * FROM eventsPersonnel_Table WHERE ID = " & g_recordID
            ds_EventPersonnelRecord = DataAccess.ExecuteDataSet(s_SQL, dtEventPersonnelRecord, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventPersonnelRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_EventPersonnelRecord

    End Function


    Public Function GetEventSponsorRecord(dtEventSponsorRecord As String, s_sponsorID As Integer, s_donationRecordID As Integer, s_eventID As Integer) As DataSet

        'DESCRIPTION:   Provided with a personID in the people_Table, this function returns the sponsorship level for the sponsor. This data is to
        '               populate the Attendee record and the associated sponsored attendee.

        Dim ds_sponsor As DataSet = Nothing
        Dim s_SQL As String = String.Empty

        Try

            ' eventsPersonnel_Table.ID alone picks the row. The personID, role, rescueID and
            ' eventID conditions return nothing when that row isn't this donor's donation for this
            ' event. Both IDs are aliased because both tables have an ID column.
            s_SQL = "SELECT eventsPersonnel_Table.ID as eventsPersonnelID," &
                    " people_Table.ID As peopleID," &
                        " people_Table.lastName As lastName," &
                        " people_Table.firstName As firstName," &
                        " eventsPersonnel_Table.sponsorshipLevel As sponsorshipLevel," &
                        " people_Table.phone As phone," &
                        " people_Table.email As email," &
                        "eventsPersonnel_Table.notes As notes" &
                    " FROM eventsPersonnel_Table" &
                    " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                         " WHERE personID = " & s_sponsorID &
                               " AND eventsPersonnel_Table.role = " & sqlStr("Donor") &
                               " AND eventsPersonnel_Table.ID = " & s_donationRecordID &
                               " AND eventsPersonnel_Table.rescueID = " & g_rescueID &
                               " AND eventID = " & s_eventID

            ds_sponsor = DataAccess.ExecuteDataSet(s_SQL, dtEventSponsorRecord, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventSponsorRecord: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_sponsor

    End Function


    Public Function GetEventDonors(dtEventDonors As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the donors for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_donors As DataSet = Nothing

        Try

            ' The role text must match exactly what InsertEventPersonnel stored. Donor rows hold
            ' both money donations and auction or raffle items, told apart by donationType.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName, people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " eventsPersonnel_Table.donationType," &
                        " eventsPersonnel_Table.sponsorshipLevel," &
                        " eventsPersonnel_Table.noOfSponsorships," &
                        " eventsPersonnel_Table.auctionRaffleItem," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist, eventsPersonnel_Table.notes" &
                    " FROM eventsPersonnel_Table" &
                    " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                        " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                        " AND eventsPersonnel_Table.role = " & sqlStr("Donor") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_donors = DataAccess.ExecuteDataSet(s_SQL, dtEventDonors, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventDonors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventDonors = ds_donors

    End Function

    Public Function GetEventVolunteers(dtEventVolunteers As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the volunteers for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_volunteers As DataSet = Nothing

        Try

            ' The stored role value is "Event Volunteer", and it must be matched exactly.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Event Volunteer") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_volunteers = DataAccess.ExecuteDataSet(s_SQL, dtEventVolunteers, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventVolunteers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventVolunteers = ds_volunteers

    End Function


    Public Function GetEventVendors(dtEventVendors As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the vendors for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_vendors As DataSet = Nothing

        Try

            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Vendor") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_vendors = DataAccess.ExecuteDataSet(s_SQL, dtEventVendors, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventVendors: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventVendors = ds_vendors

    End Function

    Public Function GetEventSuppliers(dtEventVendors As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the suppliers for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_suppliers As DataSet = Nothing

        Try

            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Supplier") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_suppliers = DataAccess.ExecuteDataSet(s_SQL, dtEventVendors, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventSuppliers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventSuppliers = ds_suppliers

    End Function


    Public Function GetEventAuctionWinners(dtEventAuctionWinners As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the auction winners for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_auctionWinners As DataSet = Nothing

        Try

            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Auction Winner") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_auctionWinners = DataAccess.ExecuteDataSet(s_SQL, dtEventAuctionWinners, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventAuctionWinners: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventAuctionWinners = ds_auctionWinners

    End Function


    Public Function GetEventPrizeWinners(dtEventPrizeWinners As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the prize winners for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_prizeWinners As DataSet = Nothing

        Try

            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Prize Winner") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_prizeWinners = DataAccess.ExecuteDataSet(s_SQL, dtEventPrizeWinners, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventPrizeWinners: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventPrizeWinners = ds_prizeWinners

    End Function

    Public Function GetEventOthers(dtEventOthers As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves event personnel records whose role is Other and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_others As DataSet = Nothing

        Try

            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.amount," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Other") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_others = DataAccess.ExecuteDataSet(s_SQL, dtEventOthers, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventOthers: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventOthers = ds_others

    End Function

    ''' <summary>
    ''' typeOfPersonnel is the role value to match. One routine can serve any role whose rows use
    ''' these attendee columns.
    ''' </summary>
    Public Function GetEventAttendees(dtEventAttendees As String, eventId As Integer, typeOfPersonnel As String) As DataSet

        'DESCRIPTION:   This procedure retrieves the attendees for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_attendees As DataSet = Nothing

        Try

            ' The sponsor column is listed twice, so the result carries two columns for the same
            ' value.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " eventsPersonnel_Table.sponsor," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " eventsPersonnel_Table.spacesEncumbered," &
                        " eventsPersonnel_Table.amount," &
                        " eventsPersonnel_Table.sponsor," &
                        " people_Table.phone," &
                        " people_Table.email," &
                        " people_Table.maillist," &
                        " eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & eventId &
                           " AND eventsPersonnel_Table.rescueID = " & g_rescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr(typeOfPersonnel) &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_attendees = DataAccess.ExecuteDataSet(s_SQL, dtEventAttendees, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventAttendees: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventAttendees = ds_attendees

    End Function

    Public Function GetEventSponsors(dtEventSponsors As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the sponsors for this event and returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_sponsors As DataSet = Nothing

        Try

            ' Sponsors are Donor-role rows; this query has no separate sponsor role.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                         " people_Table.ID As personID," &
                         " people_Table.lastName, people_Table.firstName," &
                         " eventsPersonnel_Table.sponsorshipLevel," &
                         " people_Table.phone, people_Table.email,eventsPersonnel_Table.notes" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Donor") &
                     " ORDER BY people_Table.lastName, people_Table.firstName"
            ds_sponsors = DataAccess.ExecuteDataSet(s_SQL, dtEventSponsors, "")

            'delete records from the data set that don't have a sponsorship level selected.

            For i_loop As Integer = 0 To ds_sponsors.Tables(dtEventSponsors).Rows.Count - 1
                ' A donor counts as a sponsor only when sponsorshipLevel is filled in. Other
                ' donors are marked deleted in the returned set rather than excluded in the SQL.
                ' DataRow.Delete can leave a row in the collection marked Deleted, which keeps the
                ' loop indexes valid. Code that walks Rows directly must skip deleted rows; a
                ' DataView hides them.
                If ds_sponsors.Tables(dtEventSponsors).Rows(i_loop).Item("sponsorshipLevel") = String.Empty Then
                    ds_sponsors.Tables(dtEventSponsors).Rows(i_loop).Delete()
                End If
            Next

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventSponsors " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventSponsors = ds_sponsors

    End Function

    Public Function GetSponsoredParticipants(dtEventSponsoredParticipants As String, s_peopleID As Integer, s_recordID As Long, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the attendees for this event sponsored by the sponsor form.  The stored procedure also
        '               considers the particularly record the sponsor is bring processed during a reopen.

        Dim s_SQL As String = String.Empty
        Dim ds_attendees As DataSet = Nothing

        Try

            ' Attendees are tied to one donation record of a sponsor, not to the sponsor in
            ' general. That is why both sponsor and donationRecordID are matched, the same pair
            ' DisconnectSponsoredAttendeeFromDeletedSponsor clears.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " people_Table.ID," &
                        " people_Table.lastName, people_Table.firstName" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.eventID = " & s_eventID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID &
                           " AND eventsPersonnel_Table.role = " & sqlStr("Attendee") &
                           " AND eventsPersonnel_Table.donationRecordID = " & s_recordID &
                           " AND eventsPersonnel_Table.sponsor = " & s_peopleID &
                     " ORDER BY people_Table.lastName, people_Table.firstName"

            ds_attendees = DataAccess.ExecuteDataSet(s_SQL, dtEventSponsoredParticipants, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetSponsoredParticipants: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetSponsoredParticipants = ds_attendees

    End Function


    Public Function GetRecordsForProfile(dtEventPersonnelRecords As String, s_peopleID As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the eventsPersonnel Records by providing the peopleId (which is part of this record) and joins the record
        '               to the records in the events_Table.  It returns the data set.

        Dim s_SQL As String = String.Empty
        Dim ds_eventPersonnelRecords As DataSet = Nothing

        Try

            ' This covers every event the person is linked to within this rescue. There is no
            ' ORDER BY, so callers must sort if order matters.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.donationDate," &
                        " eventsPersonnel_Table.amount," &
                        " eventsPersonnel_Table.notes," &
                        " events_Table.eventName," &
                        " eventsPersonnel_Table.role" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN events_Table on eventsPersonnel_Table.eventID = events_Table.ID" &
                     " WHERE eventsPersonnel_Table.personID = " & s_peopleID &
                           " AND eventsPersonnel_Table.rescueID = " & g_RescueID

            ds_eventPersonnelRecords = DataAccess.ExecuteDataSet(s_SQL, dtEventPersonnelRecords, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetRecordsForProfile: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetRecordsForProfile = ds_eventPersonnelRecords

    End Function


    Public Function GetEventPersonnelRecs(dtRecs As String, s_eventID As Integer) As DataSet

        'DESCRIPTION:   This procedure returns a data set containing all records in the eventsPersonnel Table i.e. used when the event is being deleted.

        Dim s_SQL As String = String.Empty
        Dim ds_Records As DataSet = Nothing

        Try

            ' There is no rescueID or role filter here. Every personnel row of the event comes
            ' back: donors, attendees, volunteers, vendors and winners alike.
            s_SQL = "SELECT * FROM eventsPersonnel_Table WHERE eventID = " & s_eventID
            ds_Records = DataAccess.ExecuteDataSet(s_SQL, dtRecs, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventPersonnelRecs: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventPersonnelRecs = ds_Records

    End Function

    Public Function InsertEvent(ByVal shelterEvent As cEvent) As Boolean

        'DESCRIPTION:   This inserts a new event into the events_Table via a class object.

        Call cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' rescueID comes from g_rescueID, not from the event object, so the global must
            ' already hold the rescue that owns the event. dateEntered keeps the time of day,
            ' while eventDate is stored as a date only.
            s_SQL = "INSERT INTO events_Table(rescueID, rescueAcronym, dateEntered, enteredBy, eventName, eventDate, location, city, state, zip, lead, contact, phone, email, website, notes) VALUES(" &
               g_rescueID & " , " &
               sqlStr(shelterEvent.rescueAcronym) & " , " &
               sqlStr(shelterEvent.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
               sqlStr(shelterEvent.enteredBy) & " , " &
               sqlStr(shelterEvent.eventName) & " , " &
               sqlStr(shelterEvent.eventDate.ToString("yyyy-MM-dd")) & " , " &
               sqlStr(shelterEvent.location) & " , " &
               sqlStr(shelterEvent.city) & " , " &
               sqlStr(shelterEvent.state) & " , " &
               sqlStr(shelterEvent.zip) & " , " &
               sqlStr(shelterEvent.lead) & " , " &
               sqlStr(shelterEvent.contact) & " , " &
               sqlStr(shelterEvent.phone) & " , " &
               sqlStr(shelterEvent.email) & " , " &
               sqlStr(shelterEvent.website) & " , " &
               sqlStr(shelterEvent.notes) & ")"

            'Pass the SQL to DataAccess.vb to execute
            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            'There is no need to report a failed insert to the user here.
            'They will be informed up the stream that this attempt failed.
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.InsertEvent: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the insert was successful or not.
        InsertEvent = b_return

    End Function


    Public Function InsertEventPersonnel(eventPersonnel As cEventPersonnel) As Boolean

        'DESCRIPTION:   This procedure inserts the data collected for a new eventPersonnel record.

        Call cultureSpecificDateFormat("USA")
        ' Booleans are stored as the integers 1 and 0.
        Dim i_electronic As Integer = IIf(eventPersonnel.electronic.Equals(True), 1, 0)
        Dim i_thankYou As Integer = IIf(eventPersonnel.thankYou.Equals(True), 1, 0)

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' spacesEncumbered and noOfSponsorships go through sqlStr like text. amount,
            ' auctionRaffleGroup, donationRecordID and sponsor are concatenated as they are. A
            ' sponsor and donationRecordID of 0 mean the row has no sponsoring donation.
            ' thankYouDate is written even when thankYou is False.
            s_SQL = "INSERT INTO eventsPersonnel_Table(rescueID, rescueAcronym, dateEntered, enteredBy, eventID, personID, role, donationDate," &
                     " donationType, amount, electronic, sponsorshipLevel, spacesEncumbered, noOfSponsorships, auctionRaffleItem, auctionRaffleGroup," &
                        " donationRecordID, sponsor, thankYou, thankYouDate, notes)" &
                    " VALUES (" &
                        g_rescueID & " , " &
                        sqlStr(eventPersonnel.rescueAcronym) & " , " &
                        sqlStr(eventPersonnel.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                        sqlStr(eventPersonnel.enteredBy) & " , " &
                        eventPersonnel.eventID & " , " &
                        eventPersonnel.personID & " , " &
                        sqlStr(eventPersonnel.role) & " , " &
                        sqlStr(eventPersonnel.donationDate.ToString("yyyy-MM-dd")) & " , " &
                        sqlStr(eventPersonnel.donationType) & " , " & 'in both donation type and item type
                        eventPersonnel.amount & " , " &
                        i_electronic & " , " &
                        sqlStr(eventPersonnel.sponsorshipLevel) & " , " &
                        sqlStr(eventPersonnel.spacesEncumbered) & " , " &
                        sqlStr(eventPersonnel.noOfSponsorships) & " , " &
                        sqlStr(eventPersonnel.auctionRaffleItem) & " , " &
                        eventPersonnel.auctionRaffleGroup & " , " &
                        eventPersonnel.donationRecordID & " , " &
                        eventPersonnel.sponsor & " , " &
                        i_thankYou & " , " &
                        sqlStr(eventPersonnel.thankYouDate.ToString("yyyy-MM-dd")) & " , " &
                        sqlStr(eventPersonnel.notes) & ")"

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            'There is no need to report a failed insert to the user here.
            'They will be informed up the stream that this attempt failed.
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.InsertEventPersonnel: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the insert was successful or not.
        InsertEventPersonnel = b_return

    End Function

    Public Function InsertSponsorshipLevel(sponsorshipLevel As cEventSponsorshipLevel) As Boolean

        'DESCRIPTION:   This procedure inserts the new sponsorship level criteria for this event into the sponsorship levels table.

        Call cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' level, name and criteria are all written as quoted text.
            s_SQL = "INSERT INTO sponsorshipLevels_Table(rescueID, rescueAcronym, dateEntered, enteredBy, eventID, level, name, criteria)" &
                     " VALUES (" & g_rescueID & " , " &
                           sqlStr(sponsorshipLevel.rescueAcronym) & " , " &
                           sqlStr(sponsorshipLevel.dateEntered.ToString("yyyy-MM-dd HH:mm:ss")) & " , " &
                           sqlStr(sponsorshipLevel.enteredBy) & " , " &
                           sponsorshipLevel.eventID & " , " &
                          sqlStr(sponsorshipLevel.level) & " , " &
                          sqlStr(sponsorshipLevel.name) & " , " &
                          sqlStr(sponsorshipLevel.criteria) & ")"

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            'There is no need to report a failed insert to the user here.
            'They will be informed up the stream that this attempt failed.
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.InsertSponsorshipLevel: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the insert was successful or not.
        InsertSponsorshipLevel = b_return

    End Function

    Public Function UpdateEvent(shelterEvent As cEvent, s_eventID As Integer) As Boolean

        'DSECRIPTION:   This procedure updates an existing event record in the Events_Table.

        Call cultureSpecificDateFormat("USA")
        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' The rescueID, rescueAcronym, dateEntered and enteredBy values written by InsertEvent
            ' are left unchanged. The row is matched on ID alone.
            s_SQL = "UPDATE events_Table" &
                    " SET eventName = " & sqlStr(shelterEvent.eventName) & " , " &
                    "  eventDate = " & sqlStr(shelterEvent.eventDate.ToString("yyyy-MM-dd")) & " , " &
                    "  location = " & sqlStr(shelterEvent.location) & " , " &
                    "  city = " & sqlStr(shelterEvent.city) & " , " &
                    "  state = " & sqlStr(shelterEvent.state) & " , " &
                    "  zip = " & sqlStr(shelterEvent.zip) & " , " &
                    "  lead = " & sqlStr(shelterEvent.lead) & " , " &
                    "  contact = " & sqlStr(shelterEvent.contact) & " , " &
                    "  phone = " & sqlStr(shelterEvent.phone) & " , " &
                    "  email = " & sqlStr(shelterEvent.email) & " , " &
                    "  website = " & sqlStr(shelterEvent.website) & " , " &
                    "  notes = " & sqlStr(shelterEvent.notes) &
                        " WHERE ID = " & s_eventID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.UpdateEvent: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        UpdateEvent = b_return

    End Function

    Public Function UpdateEventAttendee(attendee As cEventPersonnel) As Boolean

        'DESCRIPTION:   Given an eventPersonnelID (which is the global, g_recordID) and the date fields
        '               provided to include the object, this procedure updates the corresponding EventPersonnel Record
        '               for an Attendee Role - i.e Attendance portion of event.

        Call cultureSpecificDateFormat("USA")
        Dim i_electronic As Integer = IIf(attendee.electronic.Equals(True), 1, 0)
        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' The row is matched on the global g_recordID, not on a field of attendee. The caller
            ' must set g_recordID to the attendee's eventsPersonnel ID before calling.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " role = " & sqlStr(attendee.role) & " , " &
                        " amount = " & attendee.amount & " , " &
                        " donationDate = " & sqlStr(attendee.donationDate.ToString("yyyy-MM-dd")) & " , " &
                        " electronic = " & i_electronic & " , " &
                        " spacesEncumbered = " & sqlStr(attendee.spacesEncumbered) & " , " &
                        " sponsor = " & attendee.sponsor & " , " &
                        " donationRecordID = " & attendee.donationRecordID & " , " &
                        " notes = " & sqlStr(attendee.notes) &
                     " WHERE ID = " & g_recordID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.UpdateEventAttendee: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        UpdateEventAttendee = b_return

    End Function

    ''' <summary>
    ''' other is late bound. Any object with a notes member works. One without it fails at run time,
    ''' which is logged and returns False.
    ''' </summary>
    Public Function updateEventOther(other As Object) As Boolean

        'DESCRIPTION:   Provided with an object (other), this function updates the notes in the eventsPersonnel_Table.
        '               (i.e. the other object is a vendor, supplier, auction winner or donation winner). These are
        '               not attendees of the event.

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' As in UpdateEventAttendee, the target row comes from the global g_recordID, so it
            ' must be set first.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " notes = " & sqlStr(other.notes) &
                     " WHERE ID = " & g_recordID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.updateEventOther: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        updateEventOther = b_return

    End Function

    ''' <summary>
    ''' Unlike UpdateEventAttendee, the row here comes from the s_recordID parameter, not from
    ''' g_recordID.
    ''' </summary>
    Public Function UpdateEventDonor(donor As cEventPersonnel, s_recordID As Integer) As Boolean

        'DESCRIPTION:   This procedure simply updates the data collected for a given sponsor on the Donor form.

        Call cultureSpecificDateFormat("USA")
        Dim i_electronic As Integer = IIf(donor.electronic.Equals(True), 1, 0)

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' sponsor, donationRecordID and auctionRaffleGroup are left unchanged. The group
            ' changes only through UpdateItemGroup.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                    " amount = " & donor.amount & " , " &
                    " donationType = " & sqlStr(donor.donationType) & " , " & 'This field ties back to the same field as for items in constants
                    " donationDate = " & sqlStr(donor.donationDate.ToString("yyyy-MM-dd")) & " , " &
                    " electronic = " & i_electronic & " , " &
                    " sponsorshipLevel = " & sqlStr(donor.sponsorshipLevel) & " , " &
                    " noOfSponsorships = " & sqlStr(donor.noOfSponsorships) & " , " &
                    " auctionRaffleItem = " & sqlStr(donor.auctionRaffleItem) & " , " &
                    " notes = " & sqlStr(donor.notes) &
                 " WHERE ID = " & s_recordID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.UpdateEventDonor: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        UpdateEventDonor = b_return

    End Function


    Public Function UpdateItemGroup(s_group As String, s_recordID As Long, s_eventID As Long) As Boolean

        'DESCRIPTION:   This procedure moves all items from one group to another by updating the group field

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' This changes one record, chosen by ID, and writes the group as quoted text. The role
            ' and eventID conditions make an ID from another event or role change nothing.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " auctionRaffleGroup = " & sqlStr(s_group) &
                    " WHERE role = " & sqlStr("Donor") &
                       " AND ID = " & s_recordID &
                       " AND eventID = " & s_eventID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.UpdateItemGroup: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the Update was successful or not.
        UpdateItemGroup = b_return

    End Function

    Public Function MoveBetweenAuctionRaffle(s_newItemType As String, s_recordID As Long, s_eventID As Long) As Boolean

        'DESCRIPTION:   This procedure moves item between auction to raffle and necessitates only updating the donationType field

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' donationType is the column GetTheItemsList filters on. Changing it moves the item
            ' from the auction list to the raffle list or back. Group, amount and item text stay
            ' as they are.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " donationType = " & sqlStr(s_newItemType) &
                    " WHERE role = " & sqlStr("Donor") &
                       " AND ID = " & s_recordID &
                       " AND eventID = " & s_eventID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.MoveBetweenAuctionRaffle: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the Update was successful or not.
        MoveBetweenAuctionRaffle = b_return

    End Function


    Public Function DisconnectSponsoredAttendeeFromDeletedSponsor(s_peopleID As Integer, s_recordID As Integer, s_eventID As Integer) As Boolean

        'DESCRIPTION:   After the sponsor record has been successfully deleted, this procedure sets the sponsored attendee record
        '               to be a normal attendee and breaks the relationship by setting the appropriate sponsorID to zero. 

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' Both sponsor and donationRecordID must match. Only the attendees tied to this one
            ' donation record are released; attendees linked to other donations from the same
            ' person keep their sponsor. Zero in both fields marks an attendee with no sponsor.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " sponsor = " & 0 & " , " &
                        " donationRecordID = " & 0 &
                     " WHERE sponsor = " & s_peopleID &
                        " AND donationRecordID = " & s_recordID &
                        " AND rescueID = " & g_RescueID &
                        " AND eventID = " & s_eventID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.DisconnectSponsoredAttendeeFromDeletedSponsor: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the Update was successful or not.
        DisconnectSponsoredAttendeeFromDeletedSponsor = b_return

    End Function

    Public Function TransferEventPersonnelRecords(person As cPeople, s_peopleId As Integer) As Boolean

        'DESCRIPTION:   This procedure updates the transfers events for a persons track to a new record when
        '               two people records have been merged.  In this case, the people associated with the eventPersonnel record's personID
        '               is updated to the one remaining in the people table

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' Every row with the old personID is moved to the kept person, across all events and
            ' rescues. Sponsor links live in a separate column and are moved by
            ' TransferEventPersonnelSponsorships. A merge needs both calls, or sponsored attendees
            ' keep pointing at the removed person.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " personID = " & person.ID &
                     " WHERE personID = " & s_peopleId

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.TransferEventPersonnelRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        TransferEventPersonnelRecords = b_return

    End Function

    Public Function TransferEventPersonnelSponsorships(person As cPeople, s_peopleId As Integer) As Boolean

        'DESCRIPTION:   This procedure updates the transfers sponsorships in eventPersonnel to a new sponsor record when
        '               two people records have been merged.  In this case, the people associated with the eventPersonnel sponsorship
        '               is updated to the one remaining in the people table

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' This is the counterpart of TransferEventPersonnelRecords for the sponsor column. The
            ' two updates are separate statements, so one can succeed while the other fails.
            s_SQL = "UPDATE eventsPersonnel_Table SET" &
                        " sponsor = " & person.ID &
                     " WHERE sponsor = " & s_peopleId

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.TransferEventPersonnelSponsorships: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        TransferEventPersonnelSponsorships = b_return

    End Function

    Public Function DeleteEventPersonnel(s_recordID As Integer) As Boolean

        'DESCRIPTION:   This procedure deletes an eventPersonnel record in the eventsPersonnel_Table

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' Deleting a donor row does not change the attendees that point at it through sponsor
            ' and donationRecordID. DisconnectSponsoredAttendeeFromDeletedSponsor is what releases
            ' them.
            s_SQL = "DELETE from eventsPersonnel_Table" &
                    " WHERE rescueID = " & g_rescueID &
                       " AND ID = " & s_recordID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.DeleteEventPersonnel: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the delete was successful or not.
        DeleteEventPersonnel = b_return

    End Function

    Public Function DeleteEvent(s_eventID As Long) As Boolean

        'DESCRIPTION:   This procedure deletes an event record in the events_Table when the user selects the button to do so.

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' Only the events_Table row is removed. Its eventsPersonnel_Table and
            ' sponsorshipLevels_Table rows stay unless they are removed separately, through
            ' GetEventPersonnelRecs with DeleteEventPersonnel and through
            ' DeleteEventSponsorshipLevels.
            s_SQL = "DELETE from events_Table" &
                    " WHERE rescueID = " & g_rescueID &
                        " AND ID = " & s_eventID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.DeleteEvent: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        'Return whether the delete was successful or not.
        DeleteEvent = b_return

    End Function

    Public Function DeleteEventSponsorshipLevels(s_eventID As Long) As Boolean

        'DESCRIPTION:   This procedure deletes all sponsorship level criteria for a given event in the sponsorshipLevels_Table.

        Dim s_SQL As String = String.Empty
        Dim b_return As Boolean = False

        Try

            ' Every level of the event is removed at once. There is no delete for a single level
            ' here.
            s_SQL = "DELETE from sponsorshipLevels_Table" &
                     " WHERE eventID = " & s_eventID &
                        " AND rescueID = " & g_RescueID

            b_return = DataAccess.ExecuteNonQuery(s_SQL, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.DeleteEventSponsorshipLevels: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        DeleteEventSponsorshipLevels = b_return

    End Function

    Public Function GetEventPersonnelSearchRecords(dtEventPersonnelSearchRecords As String) As DataSet

        'DESCRIPTION:   This routine is to set up to display in every eligible autocomplete search tool as appropriate for the 
        '               a variety of fields.  It should return everything in the eventsPersonnel_Table by person name.

        Dim s_SQL As String = String.Empty
        Dim ds_eventsPersonnelTable As DataSet = Nothing

        Try

            ' The inner joins drop personnel rows whose event or person no longer exists. Both IDs
            ' are aliased because each table has its own ID column.
            s_SQL = "SELECT eventsPersonnel_Table.ID as eventTableID," &
                        " people_Table.ID as peopleTableID," &
                        " eventsPersonnel_Table.eventID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " events_Table.eventName," &
                        " eventsPersonnel_Table.role," &
                        " eventsPersonnel_Table.sponsorshipLevel," &
                        " eventsPersonnel_Table.auctionRaffleItem," &
                        " eventsPersonnel_Table.notes" &
                     " FROM events_Table" &
                     " INNER JOIN eventsPersonnel_Table ON events_Table.ID = eventsPersonnel_Table.eventID" &
                     " JOIN people_Table ON eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.rescueID = " & g_rescueID &
                     " ORDER BY people_Table.lastName, people_Table.firstName"
            ds_eventsPersonnelTable = DataAccess.ExecuteDataSet(s_SQL, dtEventPersonnelSearchRecords, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventPersonnelSearchRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetEventPersonnelSearchRecords = ds_eventsPersonnelTable

    End Function

    Public Function GetAllRecordsEventTable(dtEvents As String, g_eventID As Long) As DataSet

        'DESCRIPTION:   This procedure retrieves the entire record in the events_Table for the provided event ID and returns a data set.

        Dim s_SQL As String = String.Empty
        Dim ds_eventRecord As DataSet = Nothing

        Try

            ' The row is matched on ID alone. An ID with no row gives an empty table, not an
            ' error.
            s_SQL = "SELECT * FROM events_Table WHERE ID = " & g_eventID
            ds_eventRecord = DataAccess.ExecuteDataSet(s_SQL, dtEvents, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetAllRecordsEventTable: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_eventRecord

    End Function

    Public Function GetEventPersonnelRecords(dtEventPersonnelRecords As String, s_peopleId As Integer) As DataSet

        'DESCRIPTION:   This procedure retrieves the entire record(s) in the eventPersonnel Table for the provided peopleID and returns a data set.

        Dim s_SQL As String = String.Empty
        Dim ds_eventPersonnelRecords As DataSet = Nothing

        Try

            ' There is no rescueID or event filter. Every personnel row for the person comes back.
            s_SQL = "SELECT * FROM eventsPersonnel_Table WHERE personID = " & s_peopleId
            ds_eventPersonnelRecords = DataAccess.ExecuteDataSet(s_SQL, dtEventPersonnelRecords, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetEventPersonnelRecords: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_eventPersonnelRecords

    End Function

    Public Function GetAllRecordsSponsorshipLevelsTable(dtEventSponsorship As String, s_eventID As Long) As DataSet

        'DESCRIPTION:   This procedure retrieves the entire record in the sponsorshipLevels_Table for the provided event ID and returns a data set.

        Dim s_SQL As String = String.Empty
        Dim ds_sponsorship As DataSet = Nothing

        Try

            ' Rows come back ordered by the level column.
            s_SQL = "SELECT * FROM sponsorshipLevels_Table WHERE rescueID = " & g_rescueID & " AND eventID = " & s_eventID & " ORDER BY level"
            ds_sponsorship = DataAccess.ExecuteDataSet(s_SQL, dtEventSponsorship, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetAllRecordsSponsorshipLevelsTable: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_sponsorship

    End Function


    Public Function GetThePeopleList(dtPeople As String) As DataSet

        'DESCRIPTION:   This procedure returns a list of people records ready to load to the listview.

        Dim s_SQL As String = String.Empty
        Dim ds_People As DataSet = Nothing

        Try

            ' systemRecord = 0 leaves out people rows the system keeps for its own use.
            s_SQL = "SELECT ID, lastName, firstName, street, street2, city, state, zip, phone, email, MailList, notes " &
                     " FROM people_Table" &
                     " WHERE systemRecord = 0 " &
                     " AND rescueID = " & g_rescueID &
                     " ORDER BY lastName, firstName"
            ds_People = DataAccess.ExecuteDataSet(s_SQL, dtPeople, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetThePeopleList: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        GetThePeopleList = ds_People

    End Function


    Public Function GetTheItemsList(s_itemType As String, dtItems As String, s_eventID As Long) As DataSet

        'DESCRIPTION:   This procedure returns a list of items ready to load to the listview.  It will either be
        '               auction or raffle items.

        Dim s_SQL As String = String.Empty
        Dim ds_Items As DataSet = Nothing

        Try

            ' Items are selected by donationType, not by role. Ordering by auctionRaffleGroup
            ' keeps the members of a group next to each other in the list.
            s_SQL = "SELECT eventsPersonnel_Table.ID," &
                        " eventsPersonnel_Table.personID," &
                        " people_Table.lastName," &
                        " people_Table.firstName," &
                        " people_Table.phone," &
                        " people_table.email," &
                        " eventsPersonnel_Table.auctionRaffleItem," &
                        " eventsPersonnel_Table.auctionRaffleGroup," &
                        " eventsPersonnel_Table.amount" &
                     " FROM eventsPersonnel_Table" &
                     " INNER JOIN people_Table on eventsPersonnel_Table.personID = people_Table.ID" &
                     " WHERE eventsPersonnel_Table.rescueID = " & g_rescueID &
                     " AND eventsPersonnel_Table.donationType = " & sqlStr(s_itemType) &
                     " AND eventID = " & s_eventID &
                     " ORDER BY eventsPersonnel_Table.auctionRaffleGroup"

            ds_Items = DataAccess.ExecuteDataSet(s_SQL, dtItems, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetTheItemsList: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        Return ds_Items

    End Function

    Public Function GetUpcomingEventsCount(dtUpcomingEvents As String) As Integer

        'DESCRIPTION:   This procedure selects the count of events whose eventDate is on or after this current date and returns that value 

        Dim s_SQL As String = String.Empty
        Dim ds_Count As DataSet = Nothing

        Try

            ' The count includes events dated today. GetPastEventsCount takes only those strictly
            ' before today, so the two counts do not overlap.
            s_SQL = "SELECT COUNT(ID) FROM events_Table" &
                     " WHERE eventDate >= " & sqlStr(Today.ToString("yyyy-MM-dd")) &
                        " AND rescueID = " & g_RescueID
            ds_Count = DataAccess.ExecuteDataSet(s_SQL, dtUpcomingEvents, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetUpcomingEventsCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        ' COUNT(ID) has no alias in the SQL, so the count is read back as the first column.
        GetUpcomingEventsCount = CInt(ds_Count.Tables("dtUpcomingEvents").Rows(0).Item(0))

    End Function

    Public Function GetPastEventsCount(dtPastEvents As String) As Integer

        'DESCRIPTION:   This procedure selects the count of events whose eventDate is before this current date and returns that value 

        Dim s_SQL As String = String.Empty
        Dim ds_Count As DataSet = Nothing

        Try

            s_SQL = "SELECT COUNT(ID) FROM events_Table" &
                     " WHERE eventDate < " & sqlStr(Today.ToString("yyyy-MM-dd")) &
                        " AND rescueID = " & g_RescueID
            ds_Count = DataAccess.ExecuteDataSet(s_SQL, dtPastEvents, "")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.GetPastEventsCount: " & ex.Message & " : " & ex.StackTrace & Environment.NewLine & s_SQL)
        End Try

        ' As in GetUpcomingEventsCount, the count is the first column.
        GetPastEventsCount = CInt(ds_Count.Tables("dtPastEvents").Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' g_eventID must be set before this is called. It fills g_eventName, g_eventDate,
    ''' g_eventIdentification and g_eventPhoto for that event. Errors are only logged, so the caller
    ''' gets no signal that loading stopped partway.
    ''' </summary>
    Public Sub setEventGlobals()

        'DESCRIPTION:   This procedure retrieves the events table data in the database so the values can be put into global variables.

        Dim s_Loc As String = String.Empty
        Dim s_City As String = String.Empty
        Dim s_State As String = String.Empty

        Try

            'This phase loads global event variables

            Dim ds_events As DataSet = GetAllRecordsEventTable("dtEvents", g_eventID)

            ' Rows(0) assumes the event in g_eventID exists. If it doesn't, the exception is
            ' caught below. Globals set so far keep their earlier values, including g_eventName
            ' and g_eventDate from a previously loaded event.
            If IsDBNull(ds_events.Tables("dtEvents").Rows(0).Item("eventName")) Then
                'g_eventName empty
            Else
                g_eventName = ds_events.Tables("dtEvents").Rows(0).Item("eventName")
            End If

            If IsDBNull(ds_events.Tables("dtEvents").Rows(0).Item("eventDate")) Then
            Else
                g_eventDate = ds_events.Tables("dtEvents").Rows(0).Item("eventDate")
            End If

            If IsDBNull(ds_events.Tables("dtEvents").Rows(0).Item("location")) Then
            Else
                s_Loc = ds_events.Tables("dtEvents").Rows(0).Item("location")
            End If

            If IsDBNull(ds_events.Tables("dtEvents").Rows(0).Item("city")) Then
            Else
                s_City = ds_events.Tables("dtEvents").Rows(0).Item("city")
            End If

            If IsDBNull(ds_events.Tables("dtEvents").Rows(0).Item("state")) Then
            Else
                s_State = ds_events.Tables("dtEvents").Rows(0).Item("state")
            End If

            ' This builds three lines. The first is the name. The second is the date, two spaces
            ' and the location. The third is the city, a comma, two spaces and the state. A NULL
            ' location, city or state leaves that piece empty.
            g_eventIdentification = g_eventName & vbNewLine & g_eventDate & "  " & s_Loc & vbNewLine & s_City & ",  " & s_State

            ' The path and photo are cleared before the lookup. An event without a stored photo
            ' then shows no picture instead of the one from the event loaded before it.
            g_imagePath = String.Empty
            g_eventPhoto = Nothing

            ' g_artifactEntity stays set to "Event" after this routine returns, for whatever code
            ' reads it next.
            g_artifactEntity = "Event"

            Dim photoBytes As Byte()
            photoBytes = artifactsDB.GetArtifactImageArtifactTypeId(g_artifactEntity, "Photo", g_eventID)

            If photoBytes IsNot Nothing Then
                ' The MemoryStream is left open on purpose. Image.FromStream needs its source
                ' stream to stay open for as long as the image is used, so disposing it here would
                ' break later drawing of g_eventPhoto.
                Dim ms As New System.IO.MemoryStream(photoBytes)
                g_eventPhoto = Image.FromStream(ms)
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred: eventsDB.setEventGlobals: " & ex.Message & " : " & ex.StackTrace)
        End Try

    End Sub


End Module
