' Shows the membership types from membershipDB in a grid and lets the user add, edit or delete
' them. Loading fetches the rows first and then applies the shared form layout, title and icon.
' Add and edit do not open a form directly. They set globals such as g_requestingForm, g_mode and
' g_recordID, then call navigation.forwardNav, which reads those globals. Delete sets g_recordID
' once for each selected row before each DeleteMembershipTypeRecord call, then reloads the grid.
Option Strict On
Imports System.Data.SQLite

Public Class Frm1MembershipTypes
    Dim m_requestingForm As String = String.Empty
    Dim dsMembershipTypes As New Data.DataSet
    Private Sub Frm1MembershipTypes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Manage Membership Types"

            ' Rows are loaded before the common layout code runs, so the layout helpers see a grid
            ' that is already bound.
            getMembershipTypes()
            SetFormCommonCode()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1MembershipTypes.Frm1MembershipTypes_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        globals.g_formWidth = Me.Width
        ' Keeps a copy of the form that opened this one, because g_requestingForm is overwritten
        ' whenever this form navigates onward.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        BtnClose.Select()
        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon
        Dim strName = Me.Name
        ' Drops the first four characters of the form name for the window title. For example,
        ' "Frm1MembershipTypes" becomes "MembershipTypes".
        Dim strAppName As String = strName.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & strAppName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)


    End Sub
    Private Sub getMembershipTypes()
        dsMembershipTypes = membershipDB.GetMembershipTypes("dtMembershipTypes")
        ' If nothing came back, or the table has no rows, and the grid has no columns yet, a
        ' placeholder table is bound so the grid still shows ID and Membership Type headers.
        If IsNothing(dsMembershipTypes) = False AndAlso dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count > 0 Then
        Else
            If dgvMembershipTypes.Columns.Count = 0 Then
                Dim dt As New DataTable
                dt.Columns.Add("ID")
                dt.Columns.Add("Membership Type")
                dgvMembershipTypes.DataSource = dt
            End If
        End If
        ' A dataset that exists but is empty is still bound here, replacing any placeholder table.
        If IsNothing(dsMembershipTypes) = False Then
            Call FillGrid()
        End If
    End Sub
    Private Sub FillGrid()

        With dgvMembershipTypes
            .DataSource = dsMembershipTypes.Tables("dtMembershipTypes")
        End With
        ' FillGrid expects the table to have columns named "ID" and "membershipType". The ID stays
        ' bound so the edit and delete handlers can read it from cell 0, but it is hidden.
        With dgvMembershipTypes.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvMembershipTypes.Columns("membershipType")
            .Width = 170
            .HeaderText = "Membership Type"
        End With

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Function ValidData() As Boolean

        Return True
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        If g_requestingForm = "Frm1Animals" Or g_requestingForm = "Frm1People" Then
        End If

    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://docs.example/user-guide-v2/creating_and_managing_membership_types.htm")

        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        g_objectIdentification = String.Empty
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The rows are reloaded again just below, so the limit check counts what is in the
        ' database now.
        getMembershipTypes()

        dsMembershipTypes = membershipDB.GetMembershipTypes("dtMembershipTypes")
        If IsNothing(dsMembershipTypes) = False Then
            ' The limit check refuses when there are more than four rows. With four types, adding
            ' a fifth is allowed. With five, the message is shown and no navigation happens.
            If dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count > 4 Then
                lblMessage.Text = "Membership Type limit is five"
                Exit Sub
            End If
        End If


        ' The detail form reads these globals to know it should create a new record and which form
        ' to return to.
        g_requestingForm = Me.Name
        g_mode = "addNew"
        g_navChoice = "Frm1MembershipType"
        navigation.forwardNav(g_navChoice)
    End Sub
    Private Sub dgvMembershipTypes_DoubleClick(sender As Object, e As EventArgs) Handles dgvMembershipTypes.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub refreshDgvMembershipTypes()
        'Clear the dataset and refresh the dataGridView display after any changes in the database
        dsMembershipTypes.Clear()
        getMembershipTypes()
        ' Clearing the selection after reloading means a later edit or delete cannot act on a row
        ' that was selected before the change.
        dgvMembershipTypes.ClearSelection()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_mode = "edit" ' so we don't get 'ReadOnly mode

        ' Edit accepts exactly one selected row, because only one g_recordID can be passed to the
        ' detail form.
        If dgvMembershipTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a membership type"
            Exit Sub
        ElseIf dgvMembershipTypes.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one membership type"
            Exit Sub
        End If

        g_requestingForm = Me.Name  'the requesting form - this one
        ' The first selected row supplies the ID from cell 0 and the name from cell 1. This relies
        ' on the grid keeping ID first and the type name second.
        For i = 0 To dgvMembershipTypes.Rows.Count - 1
            If dgvMembershipTypes.Rows(i).Selected = True Then
                g_recordID = CLng(dgvMembershipTypes.Item(0, i).Value)
                g_animalType = CStr(dgvMembershipTypes.Item(1, i).Value)

                Exit For
            End If
        Next

        g_navChoice = "Frm1MembershipType"

        navigation.forwardNav(g_navChoice)

    End Sub
    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_recordIDs.Clear()
        Dim myAnimalType As String = String.Empty
        If dgvMembershipTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a membership type"
            Exit Sub
        End If

        Dim dgResult As Windows.Forms.DialogResult
        For i = 0 To dgvMembershipTypes.Rows.Count - 1
            If dgvMembershipTypes.Rows(i).Selected = True Then
                ' myAnimalType ends up holding the last selected name. It is only shown in
                ' messages when a single row is selected.
                myAnimalType = dgvMembershipTypes.Item(1, i).Value.ToString
                g_recordIDs.Add(CStr(dgvMembershipTypes.Item(0, i).Value)) 'We don't need to set the global recordID for this variable - only use it here
            End If
        Next
        If g_recordIDs.Count > 1 Then
            dgResult = MessageBox.Show("Confirm deletion of multiple types", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            dgResult = MessageBox.Show("Confirm deletion of " & myAnimalType, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If
        Select Case dgResult
            Case Windows.Forms.DialogResult.OK
                For j = 0 To g_recordIDs.Count - 1
                    ' DeleteMembershipTypeRecord takes no argument and works from g_recordID, so
                    ' the global must be set before each call.
                    g_recordID = CLng(g_recordIDs(j))
                    membershipDB.DeleteMembershipTypeRecord()
                Next
                g_message = String.Empty 'prevent display of old message 
                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple membership types deleted"
                Else
                    lblMessage.Text = myAnimalType & " deleted"
                End If
                ' The grid is reloaded after the deletes so it shows only the rows that remain in
                ' the database.
                refreshDgvMembershipTypes()
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
    End Sub
End Class
