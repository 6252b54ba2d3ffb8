''' <summary>
''' One row per member-to-group record. rectype tells detail rows apart from the "Master" row kept
''' by updateTheMasterRecord.
''' </summary>
Public Class cGroupMember
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering With their values

    Public Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property
    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    ReadOnly Property dateEntered() As Date
        Get
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public groupID As Long = 0
    Public personID As Long = 0
    Public rectype As String = String.Empty
    Public positionInGroup As String = String.Empty
    Public active As Boolean = True
    Public actionDate As Date = CDate("1900-01-01")
    Public notes As String = String.Empty

    ''' <summary>
    ''' Rebuilds the master row for person g_peopleIDs(0) in group g_groupID from that member's
    ''' detail rows. Both globals must be set first, and g_peopleIDs must hold at least one item.
    ''' Returns False, after showing a message, when the delete, insert or update fails.
    ''' </summary>
    Public Shared Function updateTheMasterRecord() As Boolean
        updateTheMasterRecord = True

        Dim countOfDetailRecords As Integer = 0
        Dim countOfMasterRecords As Integer = 0

        '-- count how many detail records of this member to this group exist
        Dim ds As DataSet = GetGroupMemberDetailRecords("dtGroupMemberDetailRecords", g_groupID, g_peopleIDs.Item(0))
        ' This count picks the branch below: 0 detail rows deletes the master, 1 inserts it if
        ' absent, and 2 or more update it.
        countOfDetailRecords = ds.Tables("dtGroupMemberDetailRecords").Rows.Count

        '-- count the number of master records of this member to this group that exist (should be 0 or 1)
        Dim ds2 As DataSet = groupsDB.GetMasterRecord("dtGroupMemberMasterRecord", g_peopleIDs.Item(0), g_groupID)
        countOfMasterRecords = ds2.Tables("dtGroupMemberMasterRecord").Rows.Count

        '-- combine information from most recent detail record with any existing master record
        Dim r As New cGroupMember
        r.personID = g_peopleIDs.Item(0)
        r.groupID = g_groupID
        ' The master takes its values from Rows(0) only, so the row order returned by
        ' GetGroupMemberDetailRecords decides which detail row wins.
        If countOfDetailRecords > 0 Then
            r.positionInGroup = ds.Tables("dtGroupMemberDetailRecords").Rows(0)("positionInGroup")
            r.active = ds.Tables("dtGroupMemberDetailRecords").Rows(0)("active")
            ' Going through ToShortDateString drops the time of day, so a value of 14:30 becomes
            ' midnight of the same day.
            r.actionDate = CDate(Convert.ToDateTime(ds.Tables("dtGroupMemberDetailRecords").Rows(0)("actionDate")).ToShortDateString)
            r.notes = ds.Tables("dtGroupMemberDetailRecords").Rows(0)("notes")
        End If

        '-- reconcile state of detail records with state of master record
        Select Case countOfDetailRecords
            Case 0
                '-- no detail records, so if a master record exists it must be deleted
                updateTheMasterRecord = DeleteGroupMemberMasterRecord(g_groupID, g_peopleIDs.Item(0))

                If updateTheMasterRecord = False Then
                    '-- oops! there were indications a master record existed, but something went wrong trying to delete it
                    MessageBox.Show("Error occurred deleting the master record", "Error",
                        MessageBoxButtons.OK)
                End If
            Case 1
                '-- one detail record, so a master record should be present
                r.rectype = "Master"

                ' With one detail row and a master already present, the master is updated from it.
                If countOfMasterRecords = 0 Then
                    '-- master record has to be created
                    updateTheMasterRecord = groupsDB.InsertMasterRecord(r)

                    If updateTheMasterRecord = False Then
                        MessageBox.Show("Error occurred creating the master record", "Error",
                            MessageBoxButtons.OK)
                    End If
                Else
                    updateTheMasterRecord = groupsDB.UpdateMasterRecord(r)
                End If
            Case Else
                '-- more than one detail record, so a master record should be present and should reflect current data state
                updateTheMasterRecord = groupsDB.UpdateMasterRecord(r)

                If updateTheMasterRecord = False Then
                    '-- oops! master record exists but command failed to update it
                    MessageBox.Show("Error occurred updating the master record", "Error",
                        MessageBoxButtons.OK)
                End If
        End Select

        Return updateTheMasterRecord
    End Function

End Class
