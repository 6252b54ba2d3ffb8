' Shows the volunteer activities from volunteerDB in a grid and lets the user add, edit or delete
' them. Add and edit do not open an editor directly: they set shared globals such as g_mode,
' g_requestingForm, g_recordID and g_navChoice, then call forwardNav, so those globals must be set
' first. Delete collects the selected IDs into g_recordIDs, asks for confirmation and then deletes
' each ID one at a time through g_recordID. After deleting, it reloads the grid.
Imports System.Data.SQLite
Imports System.Environment

Public Class Frm1VolunteerActivities

    ''' <summary>
    ''' Copied from g_requestingForm when the form loads.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced with a new dataset each time the activities are fetched.
    ''' </summary>
    Dim dsVolunteerActivities As New DataSet

    Private Sub Frm1VolunteerActivities_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Volunteer Activities"
            SetFormCommonCode()
            GetVolunteerActivities()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1VolunteerActivities.Frm1VolunteerActivities_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        BtnClose.Select()
        Me.Icon = New Icon(myIcon)
        ' Drops the first four characters of the form name, so "Frm1VolunteerActivities" becomes
        ' "VolunteerActivities" in the caption.
        Dim lv_formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & lv_formName
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub
    Private Sub GetVolunteerActivities()
        dsVolunteerActivities = volunteerDB.GetVolunteerActivities("dtVolunteerActivities")
        ' The empty Then branch means only the Else matters: it runs when no dataset comes back or
        ' its table has no rows.
        If dsVolunteerActivities IsNot Nothing AndAlso dsVolunteerActivities.Tables("dtVolunteerActivities").Rows.Count > 0 Then
        Else ' This else is to handle sitution if a new DB is created and Volunteer Activities table doesn't exist
            ' The placeholder ID/Interest table is bound only while the grid has no columns, so a
            ' later refresh does not replace columns that already exist.
            If dgvActivities.Columns.Count = 0 Then
                Dim dt As New DataTable
                dt.Columns.Add("ID")
                dt.Columns.Add("Interest")
                dgvActivities.DataSource = dt
            End If
        End If
        ' FillGrid runs for any dataset that is not Nothing, even one with zero rows, which
        ' rebinds the grid to the real table in place of the placeholder.
        If dsVolunteerActivities IsNot Nothing Then
            FillGrid()
        End If
    End Sub
    Private Sub FillGrid()
        dgvActivities.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvActivities
            .DataSource = dsVolunteerActivities.Tables("dtVolunteerActivities")
        End With
        ' The ID column is hidden, but the edit and delete handlers still read its value as cell
        ' index 0.
        With dgvActivities.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvActivities.Columns("interest")
            .Width = 170
            .HeaderText = "Activity"
        End With

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub
    Private Sub SetInitialValues()
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Dim url As String = "https://www.helpdocs.example/User-Guide-V2/creating_and_managing_volunteer_activities.htm"
            System.Diagnostics.Process.Start(url)
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        g_objectIdentification = String.Empty
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_requestingForm = Me.Name
        g_mode = "addNew"
        g_navChoice = "Frm1VolunteerActivity"
        forwardNav(g_navChoice)
    End Sub
    Private Sub refreshDgvVolunteerActivities()
        ' Clearing the dataset empties the bound table before it is fetched again.
        dsVolunteerActivities.Clear()
        GetVolunteerActivities()
        ' Clears the selection so no row stays highlighted after the reload.
        dgvActivities.ClearSelection()
    End Sub
    Private Sub dgvVolunteerActivities_DoubleClick(sender As Object, e As EventArgs) Handles dgvActivities.DoubleClick
        ' A double-click goes through the edit handler, so it is subject to the same one-row
        ' selection checks.
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_mode = "edit"
        If dgvActivities.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a volunteer activity"
        ElseIf dgvActivities.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one volunteer activity"
        Else
            g_requestingForm = Me.Name
            Dim i As Integer
            ' Stops at the first selected row; the check above ensures exactly one is selected.
            ' The ID from column 0 and the activity text from column 1 go into globals for the
            ' next form.
            For i = 0 To dgvActivities.Rows.Count - 1
                If dgvActivities.Rows(i).Selected Then
                    g_recordID = CLng(dgvActivities.Item(0, i).Value)
                    g_animalType = CStr(dgvActivities.Item(1, i).Value)
                    Exit For
                End If
            Next
            g_navChoice = "Frm1VolunteerActivity"
            forwardNav(g_navChoice)
        End If

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim lv_DR As DialogResult
        Dim lv_activity As String = String.Empty
        lblMessage.Text = String.Empty
        ' Emptied first so IDs from an earlier delete are not deleted again.
        g_recordIDs.Clear()
        If dgvActivities.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an activity"
            Exit Sub
        End If
        Dim i As Integer
        For i = 0 To dgvActivities.Rows.Count - 1
            If dgvActivities.Rows(i).Selected Then
                ' When several rows are selected, this keeps only the last one's name, but the
                ' name is shown only when one row is selected.
                lv_activity = dgvActivities.Item(1, i).Value.ToString
                g_recordIDs.Add(CStr(dgvActivities.Item(0, i).Value))
            End If
        Next
        If g_recordIDs.Count > 1 Then
            lv_DR = MessageBox.Show("Confirm deletion of multiple activities", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            lv_DR = MessageBox.Show("Confirm deletion of " & lv_activity, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If
        Select Case lv_DR
            Case DialogResult.OK
                ' deleteVolunteerActivity takes no arguments, so g_recordID must be set before
                ' each call.
                For i = 0 To g_recordIDs.Count - 1
                    g_recordID = CLng(g_recordIDs(i))
                    volunteerDB.deleteVolunteerActivity()
                Next
                g_message = String.Empty
                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple Activities deleted"
                Else
                    lblMessage.Text = lv_activity & " deleted"
                End If
                refreshDgvVolunteerActivities()
            ' Cancel does nothing, and the grid is not refreshed.
            Case DialogResult.Cancel

        End Select
    End Sub
End Class
