''' <summary>
''' Animals not yet spayed or neutered. The selected ones can be marked as altered.
''' </summary>
Public Class Frm1SpayNeuterReminders

    ''' <summary>
    ''' Holds the list's rows; Fillgrid binds its table directly to the grid.
    ''' </summary>
    Dim dsSpayNeuters As New DataSet
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1SpayNeuterReminders_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Spay/Neuter Reminders"
            SetFormCommonCode()
            dgvSpayNeutersPopulate()
            ' Close gets focus and is the accept button, so pressing Enter closes the list rather
            ' than marking animals.
            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1SpayNeuterReminders.Frm1SpayNeuterReminders_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        ' Drops the first four characters, so "Frm1SpayNeuterReminders" becomes
        ' "SpayNeuterReminders".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub dgvSpayNeutersPopulate()
        ' GetSpayNeuters reads its result back under this table name, so it must be this one.
        dsSpayNeuters = healthDB.GetSpayNeuters("dtSpayNeuterReminders")
        ' With no result or no rows, the grid stays unbound and only the count label is set.
        If dsSpayNeuters IsNot Nothing AndAlso dsSpayNeuters.Tables("dtSpayNeuterReminders").Rows.Count > 0 Then
            Fillgrid()
        Else
            lblCount.Text = "0 Animals"
        End If
    End Sub

    Private Sub Fillgrid()
        dgvSpayNeuters.ColumnHeadersDefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        dgvSpayNeuters.DataSource = dsSpayNeuters.Tables("dtSpayNeuterReminders")

        ' ID, available and lastMilestone1 are hidden but remain in each row, and BtnAltered reads
        ' ID from the selected rows. Columns not named here keep their field names as headers.
        For Each col As DataGridViewColumn In dgvSpayNeuters.Columns
            Select Case col.Name
                Case "ID", "available", "lastMilestone1"
                    col.Visible = False
                Case "dateOfBirth"
                    col.HeaderText = "Date of Birth"
                Case "animalName"
                    col.HeaderText = "Name"
                Case "animal"
                    col.HeaderText = "Animal"
                Case "breed"
                    col.HeaderText = "Breed"
                Case "gender"
                    col.HeaderText = "Gender"
                Case "lastMilestone"
                    col.HeaderText = "Last Milestone"
                Case "lastName"
                    col.HeaderText = "Last Name"
                Case "firstName"
                    col.HeaderText = "First Name"
                Case "phone"
                    col.HeaderText = "Phone"
                Case "email"
                    col.HeaderText = "Email"
            End Select
        Next

        ' The count is taken from the grid's rows after binding.
        lblCount.Text = dgvSpayNeuters.Rows.Count & " Animals"
        dgvSpayNeuters.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only Close is given to the shared key handler, since this list has no save action.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the message keeps it from showing on the next screen that loads.
        g_message = String.Empty
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub BtnAltered_Click(sender As Object, e As EventArgs) Handles BtnAltered.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Nothing is marked until at least one row is selected; several rows can be marked at
        ' once.
        If dgvSpayNeuters.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an animal"
            Exit Sub
        End If

        If MessageBox.Show("Mark the selected animal(s) as spayed or neutered?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        For Each row As DataGridViewRow In dgvSpayNeuters.SelectedRows
            ' Each selected row's hidden ID is passed on. No result is read back, so the message
            ' below is set in every case.
            healthDB.markAnimalAltered(row.Cells("ID").Value)
        Next

        ' The list is reopened so the altered animals drop out of it.
        g_message = "Animal(s) marked as altered"
        g_requestingForm = Me.Name
        backwardNav()
        Me.Close()
    End Sub

End Class
