''' <summary>
''' Deactivates the group g_groupID from a date, with notes. The date may not be before the group's
''' active date nor before the latest action date of its members, nor after today.
''' </summary>
Public Class Frm1DeactivateGroup
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Placeholder until SetInitialValues stores the loaded values.
    ''' </summary>
    Private m_initialDateInactive As Date = Today.Date
    Private m_initialNotes As String = String.Empty
    Private dsGroup As New DataSet

    Private Sub Frm1DeactivateGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Deactivate Group"
            SetFormCommonCode()

            ' The code reads Rows(0) with no row check; an empty result throws, and the Catch
            ' below logs it and reports a load error.
            dsGroup = groupsDB.GetGroupById("dtGroups", g_groupID)
            ' Notes may be null in the table; only a non-null value is shown.
            If Not IsDBNull(dsGroup.Tables("dtGroups").Rows(0)("notes")) Then
                TxtboxNotes.Text = CStr(dsGroup.Tables("dtGroups").Rows(0)("notes"))
            End If

            ' The earliest allowed date: the group's active date, or the latest member action.
            Dim earliest As Date = CDate(dsGroup.Tables("dtGroups").Rows(0)("dateActive"))
            Dim dsActions As DataSet = groupsDB.GetGroupMemberDetailRecord("dtGroupMembers", g_groupID)
            If dsActions IsNot Nothing AndAlso dsActions.Tables("dtGroupMembers").Rows.Count > 0 Then
                ' Only the first row returned is read as the latest member action.
                Dim latestAction As Date = CDate(dsActions.Tables("dtGroupMembers").Rows(0)("actionDate"))
                If latestAction > earliest Then earliest = latestAction
            End If
            ' With the group active from day 5, a latest action on day 12 and today as day 20, the
            ' picker allows days 12 to 20 and starts on day 20; an earliest date after today makes
            ' MinDate exceed MaxDate, which throws and is caught below.
            dtpDateInactive.MaxDate = Today.Date
            dtpDateInactive.MinDate = earliest.Date
            dtpDateInactive.Value = Today.Date

            ' Taken after all values are loaded, so filling the form does not count as a change.
            SetInitialValues()
            BtnSave.Focus()
            ' Enter triggers BtnSave, which still asks for confirmation.
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1DeactivateGroup.Frm1DeactivateGroup_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_groupName
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Dim appIcon As New Icon(My.Resources.myIcon)
        Me.Icon = appIcon
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub SetInitialValues()
        m_initialDateInactive = dtpDateInactive.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges() As Boolean
        ' Only the date part is compared, so the time of day never counts as a change.
        If dtpDateInactive.Value.Date <> m_initialDateInactive Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' BtnSave asks its own confirmation; a Cancel there leaves this form open with
                    ' its changes.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' Closing without saving clears g_message, so the requesting form shows no
                    ' leftover message.
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        Select Case MessageBox.Show("Deactivate this group?  This cannot be undone", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                Dim group As New cGroups
                ' Name and active date are copied unchanged from the loaded row, so UpdateGroup
                ' writes them back as they were.
                group.groupName = CStr(dsGroup.Tables("dtGroups").Rows(0)("groupName"))
                group.dateActive = CDate(dsGroup.Tables("dtGroups").Rows(0)("dateActive"))
                group.dateInactive = dtpDateInactive.Value.Date
                group.notes = TxtboxNotes.Text.Trim
                group.active = False

                ' UpdateGroup keeps the notes and the date; DeactivateGroup clears the active flag.
                If Not groupsDB.UpdateGroup(group, CInt(g_groupID)) OrElse Not groupsDB.DeactivateGroup(group, CInt(g_groupID)) Then
                    ' OrElse runs DeactivateGroup only after UpdateGroup succeeds; a failure in
                    ' either step keeps the form open and does not navigate.
                    MessageBox.Show("Error occurred deactivating the group", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If

                ' Doubling "&" makes a label show it literally instead of as a mnemonic marker: "A
                ' & B deactivated" becomes "A && B deactivated".
                g_message = (g_groupName & " deactivated").Replace("&", "&&")
                ' Navigation back happens before this form closes.
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel
                Exit Sub
        End Select
    End Sub

End Class
