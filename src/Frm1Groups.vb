''' <summary>
''' Lists the active or the inactive groups; from here a group is added, edited, deactivated, or its
''' members are managed. g_groupStatusControl holds which listing is shown (it is also the current
''' or former filter of Frm1GroupMembers, so it is set again before each navigation).
''' </summary>
Public Class Frm1Groups
    Dim m_requestingForm As String = String.Empty
    Dim dsGroups As New DataSet
    ''' <summary>
    ''' True shows active groups and False inactive ones; GetGroups passes it to the query and
    ''' FillGrid uses it for the Date Inactive column.
    ''' </summary>
    Dim m_groupStatus As Boolean = True

    Private Sub Frm1Groups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Groups"
            SetFormCommonCode()

            ' The listing shown on load is the one last stored in g_groupStatusControl, so
            ' returning from a group screen reopens the same listing.
            m_groupStatus = g_groupStatusControl
            SetStatusTexts()
            GetGroups()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Groups.Frm1Groups_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        BtnClose.Select()

        Dim ico As New Icon(myIcon)
        Me.Icon = ico
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub SetStatusTexts()
        If m_groupStatus Then
            lblStatus.Text = "Active Groups"
            BtnStatusChange.Text = "Show Inactive Groups"
        Else
            lblStatus.Text = "Inactive Groups"
            BtnStatusChange.Text = "Show Active Groups"
        End If
    End Sub

    Private Sub GetGroups()
        If dsGroups IsNot Nothing Then
            ' Clearing the old DataSet empties the table the grid is still bound to; when the new
            ' query returns no rows FillGrid is skipped, and the grid shows nothing rather than
            ' the previous listing.
            dsGroups.Clear()
        End If

        dsGroups = groupsDB.GetGroups("dtGroups", m_groupStatus)

        If dsGroups IsNot Nothing AndAlso dsGroups.Tables("dtGroups").Rows.Count > 0 Then
            FillGrid()
        End If
        ' No row starts selected, so every action requires an explicit choice.
        dgvGroups.ClearSelection()
    End Sub

    Private Sub FillGrid()
        dgvGroups.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvGroups.DataSource = dsGroups.Tables("dtGroups")

        dgvGroups.Columns("ID").Visible = False
        ' ID is hidden but stays bound, so GetSelectedGroup can still read it from the row.
        dgvGroups.Columns("rescueID").Visible = False
        dgvGroups.Columns("rescueAcronym").Visible = False
        With dgvGroups.Columns("groupName")
            .Width = 200
            .HeaderText = "Group"
        End With
        With dgvGroups.Columns("dateActive")
            .Width = 100
            .HeaderText = "Date Active"
        End With
        With dgvGroups.Columns("dateInactive")
            .Width = 100
            .HeaderText = "Date Inactive"
            ' The inactive date is shown only in the inactive listing.
            .Visible = Not m_groupStatus
        End With
        With dgvGroups.Columns("notes")
            .Width = 300
            .HeaderText = "Notes"
        End With
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnStatusChange_Click(sender As Object, e As EventArgs) Handles BtnStatusChange.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' The toggled status is also stored globally, so the next load of this form and later
        ' screens use the same listing.
        m_groupStatus = Not m_groupStatus
        g_groupStatusControl = m_groupStatus
        SetStatusTexts()
        GetGroups()
    End Sub

    ''' <summary>
    ''' Sets g_groupID and g_groupName from the one selected row. Returns False, with a message,
    ''' when none or several rows are selected.
    ''' </summary>
    Private Function GetSelectedGroup() As Boolean
        ' Each action needs exactly one selected row; zero rows and several rows both return
        ' False, each with its own message.
        Select Case dgvGroups.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a group"
                Return False
            Case 1
                Dim row As DataGridViewRow = dgvGroups.SelectedRows(0)
                g_groupID = CLng(row.Cells("ID").Value)
                g_groupName = CStr(row.Cells("groupName").Value)
                ' The active date is passed on in g_groupDateActive along with the ID and name.
                g_groupDateActive = CDate(row.Cells("dateActive").Value)
                Return True
            Case Else
                lblMessage.Text = "Please select only one group"
                Return False
        End Select
    End Function

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' A new group starts with no ID, name or identification from an earlier selection.
        g_groupID = 0
        g_groupName = String.Empty
        g_objectIdentification = String.Empty
        g_groupStatusControl = m_groupStatus
        g_requestingForm = Me.Name
        g_mode = "addNew"
        g_navChoice = "Frm1Group"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If GetSelectedGroup() Then
            g_objectIdentification = g_groupName
            g_groupStatusControl = m_groupStatus
            g_requestingForm = Me.Name
            g_mode = "edit"
            g_navChoice = "Frm1Group"
            navigation.forwardNav(g_navChoice)
        End If
    End Sub

    Private Sub dgvGroups_DoubleClick(sender As Object, e As EventArgs) Handles dgvGroups.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnMembers_Click(sender As Object, e As EventArgs) Handles BtnMembers.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If GetSelectedGroup() Then
            g_objectIdentification = g_groupName
            ' Members can be added only to an active group; the list opens on current members.
            g_groupMemberStatusControl = m_groupStatus
            g_groupStatusControl = True
            ' The members screen opens with no member record chosen.
            g_recordID = 0
            g_requestingForm = Me.Name
            g_navChoice = "Frm1GroupMembers"
            navigation.forwardNav(g_navChoice)
        End If
    End Sub

    Private Sub BtnDeactivate_Click(sender As Object, e As EventArgs) Handles BtnDeactivate.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If GetSelectedGroup() Then
            ' In the inactive listing every row is an inactive group, so deactivation stops before
            ' navigating.
            If m_groupStatus = False Then
                lblMessage.Text = "Group is already inactive"
                Exit Sub
            End If
            g_objectIdentification = g_groupName
            g_groupStatusControl = m_groupStatus
            g_requestingForm = Me.Name
            g_navChoice = "Frm1DeactivateGroup"
            navigation.forwardNav(g_navChoice)
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
