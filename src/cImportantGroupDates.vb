Public Class cImportantGroupDates
    Public Shared groupDateActive As Date = CDate("1900-01-01")
    Public Shared groupDateInactive As Date = CDate("1900-01-01")
    Public Shared memberDateActive As Date = CDate("1900-01-01")
    Public Shared memberDateInactive As Date = CDate("1900-01-01")

    ''' <summary>
    ''' Reads the group row and every detail row for g_groupID and g_peopleIDs(0). dtGroup must
    ''' return at least one row, or Rows(0) throws.
    ''' </summary>
    Public Shared Sub getMaxAndMinDates()

        '-- dates the group became active and inactive
        Dim ds As DataSet = GetGroupDates("dtGroup", g_groupID)
        groupDateActive = CDate(ds.Tables("dtGroup").Rows(0)("dateActive"))
        groupDateInactive = CDate(ds.Tables("dtGroup").Rows(0)("dateInActive"))

        '-- dates the member became active and inactive in this group
        Dim ds2 As DataSet = GetGroupMemberDetailRecords("dtGroupMemberDetailRecords", g_groupID, g_peopleIDs.Item(0))
        ' The dates are Shared: clear the previous member's before reading this member's.
        memberDateActive = CDate("1900-01-01")
        memberDateInactive = CDate("1900-01-01")
        ' Each later row overwrites the earlier ones, so the dates kept come from the last active
        ' row and the last inactive row in the order returned.
        For i As Integer = 0 To ds2.Tables("dtGroupMemberDetailRecords").Rows.Count - 1
            If ds2.Tables("dtGroupMemberDetailRecords").Rows(i)("active") = False Then
                memberDateInactive = CDate(ds2.Tables("dtGroupMemberDetailRecords").Rows(i)("actionDate"))
            Else
                memberDateActive = CDate(ds2.Tables("dtGroupMemberDetailRecords").Rows(i)("actionDate"))
            End If
        Next
    End Sub

End Class
