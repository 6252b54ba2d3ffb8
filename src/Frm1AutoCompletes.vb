''' <summary>
''' The auto-complete cities of the rescue (autoCompleteDB.GetCities). Add and Edit open
''' Frm1AutoComplete (g_mode, g_recordID); Delete removes the selected cities here. Returns from
''' the detail come back through backNav "Frm1AutoCompletes".
''' </summary>
Public Class Frm1AutoCompletes
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced on each call to GetCities, and cleared before the reload that follows a delete.
    ''' </summary>
    Private dsCities As New DataSet

    Private Sub Frm1AutoCompletes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Auto Completes - Cities"

            SetFormCommonCode()

            GetCities()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AutoCompletes.Frm1AutoCompletes_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        ' Close is focused on load, so pressing Enter right away does not start an add or a
        ' delete.
        BtnClose.Select()

        Me.Icon = New Icon(myIcon)

        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetCities()
        dsCities = autoCompleteDB.GetCities("dtCities")

        If Not dsCities Is Nothing Then
            dgvCities.DataSource = dsCities.Tables("dtCities")

            ' The columns are addressed by name, so the query must return ID, cityAbbrev, city,
            ' state and zip.
            dgvCities.Columns("ID").Visible = False
            dgvCities.Columns("cityAbbrev").HeaderText = "Abbreviation"
            dgvCities.Columns("city").HeaderText = "City"
            dgvCities.Columns("state").HeaderText = "State"
            dgvCities.Columns("zip").HeaderText = "Zip"
        End If

        ' This runs even when no data came back, so Edit and Delete always start with nothing
        ' selected.
        dgvCities.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        g_requestingForm = Me.Name
        ' Add leaves g_recordID as it was. Only g_mode marks the choice between add and edit.
        g_mode = "addNew"

        g_navChoice = "Frm1AutoComplete"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvCities.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a city"
            Exit Sub
        End If

        ' Edit needs exactly one city, while Delete accepts several.
        If dgvCities.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one city"
            Exit Sub
        End If

        g_recordID = CLng(dgvCities.SelectedRows(0).Cells("ID").Value)

        g_requestingForm = Me.Name
        g_mode = "edit"

        g_navChoice = "Frm1AutoComplete"
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub dgvCities_DoubleClick(sender As Object, e As EventArgs) Handles dgvCities.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvCities.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a city"
            Exit Sub
        End If

        If MessageBox.Show("Please Confirm Deletion of this City(s)", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ' DeleteCityRec works from g_recordID.
            For Each dgvRow As DataGridViewRow In dgvCities.SelectedRows
                ' Each row's ID goes into g_recordID just before its delete call, so afterwards
                ' the global holds the last ID deleted.
                g_recordID = CLng(dgvRow.Cells("ID").Value)
                autoCompleteDB.DeleteCityRec()
            Next

            lblMessage.Text = "City(s) Deleted"

            ' Clearing the old rows before fetching again ensures deleted cities leave the grid.
            dsCities.Clear()
            GetCities()
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Any failure to start the user-guide page is caught and shown as a fixed message
            ' instead of an error.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_auto_completes___cities.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
