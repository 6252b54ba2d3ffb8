''' <summary>
''' Resets and derives the program-wide state that the forms share. clearGlobals puts every shared
''' selection list, ID, mode flag and date back to a known starting value. getDueDate turns a
''' repeat-interval label into a next due date. checkForAssociatedPeopleRecords counts the records
''' tied to the first selected person across several tables. It sets g_associatedRecordsExist if any
''' of those counts is above zero.
''' </summary>
Module commonRoutines
    Public Sub clearGlobals()
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_rowNumbers.Clear()
        g_animalID = 0
        g_animal = String.Empty
        g_animalName = String.Empty
        g_gender = String.Empty
        g_breed = String.Empty
        g_color = String.Empty
        ' Birth date gets a fixed placeholder instead of Nothing, so later date reads always see a
        ' real value.
        g_birthDate = CDate("1900-01-01")
        g_mode = String.Empty
        g_message = String.Empty
        ' Unlike the other flags, population control defaults to True, and the mailing-list view
        ' below defaults to "Accepts" rather than empty.
        g_populationControl = True
        g_senderButton = String.Empty
        g_reminderID = 0
        g_fromReminder = False
        g_type = String.Empty
        g_recordID = 0
        g_volunteerID = 0
        g_vaccineID = 0
        g_medicineID = 0
        g_date = Today()
        g_dateForTodaysMeds = Today.Date
        g_associatedRecordsExist = False
        g_objectIdentification = String.Empty
        g_mailingListView = "Accepts"
        g_clinicID = 0
        g_vetID = 0
    End Sub

    ''' <summary>
    ''' Only the seven listed labels are recognised, and matching is exact and case-sensitive. Any
    ''' other label, including Nothing, leaves the function's return value at Date's default
    ''' (midnight on 1 January of year 1).
    ''' </summary>
    Public Function getDueDate(m_actionDate As Date, m_dueAgain As String) As Date
        Try
            Select Case m_dueAgain
                Case "2 weeks"
                    ' Week steps add exact days: "2 weeks" from a Monday returns the Monday
                    ' fourteen days later. .Date drops any time of day so the result compares
                    ' cleanly with other dates.
                    getDueDate = DateAdd(DateInterval.WeekOfYear, 2, m_actionDate).Date

                Case "3 weeks"
                    getDueDate = DateAdd(DateInterval.WeekOfYear, 3, m_actionDate).Date

                Case "4 weeks"
                    getDueDate = DateAdd(DateInterval.WeekOfYear, 4, m_actionDate).Date

                Case "6 months"
                    ' DateAdd clamps month and year steps to the last valid day, so the 31st plus
                    ' 6 months can land on a 30th or on the end of February.
                    getDueDate = DateAdd(DateInterval.Month, 6, m_actionDate).Date

                Case "1 year"
                    getDueDate = DateAdd(DateInterval.Year, 1, m_actionDate).Date

                Case "2 years"
                    getDueDate = DateAdd(DateInterval.Year, 2, m_actionDate).Date

                Case "3 years"
                    getDueDate = DateAdd(DateInterval.Year, 3, m_actionDate).Date

            End Select
        Catch ex As Exception
            ' After logging, the function still returns, giving the default date rather than
            ' rethrowing.
            CommonHelper.WriteErrorLog("Error occurred: commonRoutines.getDueDate: " & ex.Message & " : " & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Works on g_peopleIDs(0) only, so a person must already be selected. It also publishes each
    ''' table's row count in its own global for callers to show.
    ''' </summary>
    Public Sub checkForAssociatedPeopleRecords()
        Try
            ' The flag is cleared first so that a True left by an earlier person cannot carry
            ' over.
            g_associatedRecordsExist = False
            Dim dsDonationRecords As DataSet
            dsDonationRecords = donationsDB.GetDonationRecords("dtDonationRecords", g_peopleIDs(0))
            g_donationRecordsCount = dsDonationRecords.Tables("dtDonationRecords").Rows.Count
            If g_donationRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim dsAnimalRecords As DataSet
            dsAnimalRecords = animalMilestoneDB.GetAnimalMilestoneRecords("dtAnimalMilestones", g_peopleIDs(0))
            g_animalRecordsCount = dsAnimalRecords.Tables("dtAnimalMilestones").Rows.Count
            If g_animalRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim dsMembershipRecords As DataSet
            dsMembershipRecords = membershipDB.GetMembershipDetailRecords("dtMembershipDetailRecords", g_peopleIDs(0))
            g_membershipRecordsCount = dsMembershipRecords.Tables("dtMembershipDetailRecords").Rows.Count
            If g_membershipRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim dsEventsRecords As DataSet
            dsEventsRecords = eventsDB.GetEventPersonnelRecords("dtEventPersonnelRecords", g_peopleIDs(0))
            g_eventPersonnelRecordsCount = dsEventsRecords.Tables("dtEventPersonnelRecords").Rows.Count
            If g_eventPersonnelRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim dsVolunteerRecords As DataSet
            dsVolunteerRecords = volunteerDB.GetVolunteerRecord("dtVolunteer", g_peopleIDs(0))
            g_volunteerRecordsCount = dsVolunteerRecords.Tables("dtVolunteer").Rows.Count
            If g_volunteerRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim dsGroupMembers As DataSet
            dsGroupMembers = groupsDB.GetGroupMembersForFrmPerson("dtGroupMembers", g_peopleIDs(0))
            g_groupMemberRecordsCount = dsGroupMembers.Tables("dtGroupMembers").Rows.Count
            If g_groupMemberRecordsCount > 0 Then
                g_associatedRecordsExist = True
            End If

            Dim criteria As String = "All"
            Dim dsOpenVouchers As DataSet
            dsOpenVouchers = voucherDB.GetOpenOrClosedVouchers("dtVouchers", criteria)
            ' The per-person voucher count is read only when the all-vouchers query returns a
            ' dataset. When that query returns Nothing, g_voucherRecordsCount keeps its previous
            ' value and adds nothing to the flag.
            If dsOpenVouchers Is Nothing Then
            Else
                Dim dsVoucherRecords As DataSet
                dsVoucherRecords = voucherDB.GetVoucherRecords("dtVouchers", g_peopleIDs(0))
                g_voucherRecordsCount = dsVoucherRecords.Tables("dtVouchers").Rows.Count
                If g_voucherRecordsCount > 0 Then
                    g_associatedRecordsExist = True
                End If
            End If

        Catch ex As Exception
            ' A failure stops the remaining checks. The flag then reflects only the tables counted
            ' so far, and later counts keep their old values.
            CommonHelper.WriteErrorLog("Error occurred: commonRoutines.checkForAssociatedPeopleRecords: " & ex.Message & " : " & ex.StackTrace)

        End Try

    End Sub
End Module
