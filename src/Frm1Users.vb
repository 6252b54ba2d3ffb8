''' <summary>
''' The users of the rescue, active or inactive (toggle), as userDB.getUsers lists them. Add and
''' Edit open Frm1User; its returns come back through backNav "Frm1Users".
''' </summary>
Public Class Frm1Users
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Selects which list is shown: True for active users, False for inactive ones.
    ''' </summary>
    Private m_active As Boolean = True
    ''' <summary>
    ''' Holds the last getUsers result, whose dtUsers table the grid is bound to.
    ''' </summary>
    Private dsUsers As New DataSet

    Private Sub Frm1Users_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Users"

            SetFormCommonCode()

            GetInfo()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Users.Frm1Users_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        BtnClose.Select()

        Me.Icon = New Icon(myIcon)

        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        ' Reloads from the database on each call, so every toggle shows current data.
        dsUsers = userDB.getUsers(m_active, "dtUsers")

        ' A Nothing result leaves the grid bound to whatever it showed before.
        If Not dsUsers Is Nothing Then
            dgvUsers.DataSource = dsUsers.Tables("dtUsers")

            ' These column names must match what getUsers returns. ID is hidden but is read by
            ' BtnEdit_Click.
            dgvUsers.Columns("ID").Visible = False
            dgvUsers.Columns("userName").HeaderText = "Name"
            dgvUsers.Columns("userID").HeaderText = "User ID"
            dgvUsers.Columns("role").HeaderText = "Role"
            dgvUsers.Columns("dateActive").HeaderText = "Active Since"
            dgvUsers.Columns("dateInactive").HeaderText = "Inactive Since"
        End If

        dgvUsers.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnUsersToggle_Click(sender As Object, e As EventArgs) Handles BtnUsersToggle.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The button text names the view a click switches to.
        m_active = Not m_active
        If m_active Then
            BtnUsersToggle.Text = "View Inactive Users"
        Else
            BtnUsersToggle.Text = "View Active Users"
        End If

        GetInfo()
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' The globals are set before forwardNav because Frm1User reads g_mode, g_recordID and
        ' g_requestingForm while it loads.
        g_requestingForm = Me.Name
        g_mode = "addNew"

        g_navChoice = "Frm1User"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Exactly one selected row is required before Edit can go on.
        If dgvUsers.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a user"
            Exit Sub
        End If

        If dgvUsers.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one user"
            Exit Sub
        End If

        ' g_recordID carries the hidden ID to Frm1User, which loads that user in edit mode.
        g_recordID = CLng(dgvUsers.SelectedRows(0).Cells("ID").Value)

        g_requestingForm = Me.Name
        g_mode = "edit"

        g_navChoice = "Frm1User"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub dgvUsers_DoubleClick(sender As Object, e As EventArgs) Handles dgvUsers.DoubleClick
        ' A double-click on the grid behaves like Edit, including the one-row check.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
