''' <summary>
''' Shows a group's membership history in a grid and hands one chosen record to an edit form. On
''' load it copies shared global values (group name, identification text, photo, message and
''' requesting form) into the form, queries the groups database into a DataSet, and binds that table
''' to the grid only when it has rows. Editing, by button or by double-click, needs exactly one
''' selected row. It stores that row's first-cell value in g_recordID, marks this form as the one to
''' return to, and navigates to Frm1GroupMember. Callers must set the globals before this form
''' loads.
''' </summary>
Public Class Frm1GroupMembershipHistory
    Dim dsGroupMemberHistory As New DataSet
    Dim m_requestingForm As String = String.Empty


    Private Sub Frm1GroupMembershipHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Membership History"

            ' Runs before the label is centred, because it stores the form width in g_formWidth,
            ' which the centring calculation reads.
            SetFormCommonCode()

            lblGroupName.Text = g_groupName
            Dim plinePlacementX As Integer = lblGroupName.Size.Width
            lblGroupName.Location = New Point(lblGroupName.Location.X, (CInt(g_formWidth / 2) - (plinePlacementX / 2)))
            lblGroupName.Location = New Point(lblGroupName.Location.Y, 50)

            ' Fills the grid before the buttons are set up, so a double-click edit works as soon
            ' as the form is shown.
            Call getGroupMemberHistory()

            BtnEdit.Enabled = True
            BtnSave.Enabled = False

            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1GroupMembershipHistory.Frm1GroupMembershipHistory_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub


#Region "Routines -  screen appearance and behaviour "
    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_pcoIdentification

        picboxPhoto.Image = g_pcoPhoto

        ' Kept in a field so the caller is remembered even after BtnEdit_Click overwrites
        ' g_requestingForm with this form's name.
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        ' put logo on form
        Dim _MyIcon As New Icon(My.Resources.myIcon)
        Me.Icon = _MyIcon

        ' display form name on title bar...
        Dim formBool As String = Me.Name
        ' Drops the first four characters of the form name, so "Frm1GroupMembershipHistory" gives
        ' "GroupMembershipHistory" on the title bar.
        Dim formID As String = formBool.Remove(0, 4)
        ' .. extract form ID from the name property
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formID
        ' call common routine with relevant pass parameters ..
        Call CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        ' set the colours etc on the form
        Call CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key handling is shared with other forms, with Close and Save passed in as the buttons
        ' that keys can trigger.
        Call CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

#End Region

#Region "pco database - routine to query the database "

    Private Sub getGroupMemberHistory()

        If Not dsGroupMemberHistory Is Nothing Then
            dsGroupMemberHistory.Clear()
        End If

        ' Replaces the DataSet that was just cleared. The query's result table must be named
        ' dtGroupMemberHistory, because the lookups below use that name.
        dsGroupMemberHistory = groupsDB.GetGroupMemberHistory("dtGroupMemberHistory")

        ' fill grid with the group member history records
        If Not dsGroupMemberHistory Is Nothing Then
            ' With no rows the grid stays unbound, so its columns are never renamed or hidden.
            If dsGroupMemberHistory.Tables("dtGroupMemberHistory").Rows.Count > 0 Then
                Call Fillgrid()
            End If
        End If

    End Sub

#End Region

#Region "Processing -  data grid "

    Private Sub Fillgrid()
        ' sub routine to fill the data grid view
        With dgvGroupMemberHistory
            .DataSource = (dsGroupMemberHistory.Tables("dtGroupMemberHistory"))
        End With
        ' Each column is looked up by name, so the query must return ID, groupID, active,
        ' actionDate, positionInGroup and notes. The two ID columns are hidden but stay in the
        ' bound data.
        With dgvGroupMemberHistory.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvGroupMemberHistory.Columns("groupID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvGroupMemberHistory.Columns("active")
            .Width = 75
            .HeaderText = "Active"
        End With
        With dgvGroupMemberHistory.Columns("actionDate")
            .Width = 75
            .HeaderText = "Date"
        End With
        With dgvGroupMemberHistory.Columns("positionInGroup")
            .Width = 150
            .HeaderText = "Position"
        End With
        With dgvGroupMemberHistory.Columns("notes")
            .Width = 200
            .HeaderText = "Notes"
        End With
    End Sub

#End Region

#Region "Button -  close button processing "

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Button - help button"

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try

            lblMessage.Text = String.Empty
            g_message = String.Empty

            ' If the browser cannot be started, the catch shows a message in place of the guide.
            Process.Start("https://userguide.example/User-Guide-V2/groups.htm")

        Catch ex As Exception

            MessageBox.Show("Document not complete yet")

        End Try
    End Sub

#End Region

#Region "Processing - data grid double click "

    Private Sub dgvGroupMemberHistory_DoubleClick(sender As Object, e As EventArgs) Handles dgvGroupMemberHistory.DoubleClick
        ' Reuses the edit button's checks, so a double-click also needs exactly one selected row.
        BtnEdit_Click(sender, e)
    End Sub

#End Region

#Region "Navigation  - edit button processing"

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' Edit mode is set before the selection checks, so it is already set even when the method
        ' exits early.
        g_peopleMode = "edit"
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' now make sure a record has been selected
        If dgvGroupMemberHistory.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a membership record"
            Exit Sub
        End If
        ' if more than one record ... cannot edit more than one record at a time
        If dgvGroupMemberHistory.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one membership record"
            Exit Sub

        Else
            ' find the selected row and save its ID
            For i As Integer = 0 To dgvGroupMemberHistory.Rows.Count - 1
                If (dgvGroupMemberHistory.Rows(i).Selected = True) Then
                    ' Reads the first grid column of the first selected row, which becomes the
                    ' record that the member form edits.
                    g_recordID = dgvGroupMemberHistory.Item(0, i).Value
                    Exit For
                End If
            Next

            ' Lets the member form come back here when it closes.
            g_requestingForm = Me.Name   ' return to this form

            g_navChoice = "Frm1GroupMember"
            Call navigation.forwardNav(g_navChoice)
            Exit Sub

        End If
    End Sub

#End Region


End Class
