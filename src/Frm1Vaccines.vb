''' <summary>
''' Lists vaccine records in a grid and sends the user on to add, edit or delete one. On load it
''' sets the caption, icon and message label, then binds the grid and formats its columns. Edit,
''' double-click and Delete each insist on exactly one selected row and copy that row's first two
''' cell values into the shared globals g_recordID and g_name. Each sets g_requestingForm, and Add
''' and Edit also set g_mode and g_navChoice, just before calling forwardNav; a confirmed delete
''' sets g_message and calls backwardNav.
''' </summary>
Public Class Frm1Vaccines
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1Vaccines_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure during setup is written to the error log with its stack trace, and the user
        ' sees only a generic message.
        Try
            'Populate controls
            lblTitle.Text = "Manage Vaccines"
            SetFormCommonCode()
            BtnHelp.Enabled = True
            'Populate DVG
            dgvVaccinesPopulate()
            'Form Controls
            AcceptButton = BtnClose
            BtnClose.Select()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Vaccines.Frm1Vaccines_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Width
        ' Copies the global at load time, so later changes to g_requestingForm by this form's
        ' buttons do not alter the stored value.
        m_requestingForm = g_requestingForm
        'Set lblMessage
        lblMessage.Text = g_message
        'Set Icon
        Dim myIcon = New Icon(My.Resources.myIcon)
        Icon = myIcon
        'Set lblTitle
        Dim formName As String = Name
        ' Drops the first four characters of the form name, so "Frm1Vaccines" becomes "Vaccines"
        ' in the caption; a name shorter than four characters would throw here.
        formName = formName.Remove(0, 4)
        Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + formName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub dgvVaccinesPopulate()
        ' The grid is bound only when a dataset comes back and its table has at least one row;
        ' otherwise the grid stays unbound and empty.
        Dim dsVaccines As DataSet = GetVaccines("dtVaccines")
        If dsVaccines Is Nothing Then
        ElseIf dsVaccines.Tables("dtVaccines").Rows.Count > 0 Then
            Fillgrid(dsVaccines)
        End If
    End Sub

    Private Sub Fillgrid(dsVaccines)
        ' The named columns must exist in the bound table, or the With blocks below fail; any
        ' other columns keep their default width and header.
        dgvVaccines.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvVaccines
            .DataSource = dsVaccines.Tables("dtVaccines")
        End With
        With dgvVaccines.Columns("ID")
            .Visible = False
        End With
        'format the screen
        With dgvVaccines.Columns("kind")
            .Width = 100
            .HeaderText = "Kind"
        End With
        With dgvVaccines.Columns("animal")
            .Width = 100
            .HeaderText = "Animal"
        End With
        With dgvVaccines.Columns("vaccineManufacturer")
            .Width = 85
            .HeaderText = "Manufacturer"
        End With
        With dgvVaccines.Columns("vaccineSerialNumber")
            .Width = 90
            .HeaderText = "Serial Number"
        End With
        With dgvVaccines.Columns("expirationDate")
            .Width = 90
            .HeaderText = "Expires"
        End With
        ' Clearing the selection means nothing is preselected, so Edit and Delete show their
        ' prompts until the user picks a row.
        dgvVaccines.ClearSelection()
    End Sub

    Private Function CheckForFormChanges()
        CheckForFormChanges = False
    End Function

    Private Function ValidData() As Boolean
        ValidData = True
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Both the label and the global message are cleared before the help page is launched; if
        ' launching fails, a notice is shown.
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://www.help-docs.example/User-Guide-V2/creating_and_managing_vaccines_in_inventory.htm")
        Catch
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        setMessages()
        ' No record ID is set here, because "addNew" mode asks the next form for a fresh record.
        g_requestingForm = Name
        g_mode = "addNew"
        g_navChoice = "Frm1Vaccine"
        forwardNav(g_navChoice)
    End Sub

    Private Sub setMessages()
        g_message = String.Empty
        g_objectIdentification = String.Empty
        lblMessage.Text = String.Empty
    End Sub

    Private Sub dgvVaccines_DoubleClick(sender As Object, e As EventArgs) Handles dgvVaccines.DoubleClick
        ' Reuses the Edit handler so a double-click follows the same one-row selection checks.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim i, rowCount As Integer
        setMessages()
        If dgvVaccines.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccine to delete"
        Else
            If dgvVaccines.SelectedRows.Count = 1 Then
                ' With five rows, RowCount is 5 and the loop runs i from 0 to 4; if row 2 is
                ' selected it stops at i = 2, taking cell 0 as the ID and cell 1 as the name.
                rowCount = dgvVaccines.RowCount - 1
                For i = 0 To rowCount
                    If (dgvVaccines.Rows(i).Selected) Then
                        g_recordID = dgvVaccines.Item(0, i).Value
                        g_name = dgvVaccines.Item(1, i).Value
                        Exit For
                    End If
                Next
                ' Cancel returns straight away and leaves the grid and selection as they were.
                Select Case MessageBox.Show("Confirm Deletion of " + g_name, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Case DialogResult.OK
                        DeleteVaccine()
                        g_requestingForm = Name
                        g_message = g_name + " Deleted"
                        ' The deletion message is placed in g_message before navigating back, and
                        ' this form then closes itself.
                        backwardNav()
                        Close()
                    Case DialogResult.Cancel
                        Exit Sub
                End Select
            End If
            If dgvVaccines.SelectedRows.Count > 1 Then
                lblMessage.Text = "You may only select one vaccine"
            End If
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim i, rowCount As Integer
        setMessages()
        If dgvVaccines.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccine"
        ElseIf dgvVaccines.SelectedRows.Count = 1 Then
            rowCount = dgvVaccines.RowCount - 1
            For i = 0 To rowCount
                If (dgvVaccines.Rows(i).Selected) Then
                    g_recordID = dgvVaccines.Item(0, i).Value
                    g_name = dgvVaccines.Item(1, i).Value
                    Exit For
                End If
            Next
            ' The selected record's ID and name are already in the globals when "edit" mode hands
            ' control to the single-vaccine form.
            g_mode = "edit"
            g_requestingForm = Name
            g_navChoice = "Frm1Vaccine"
            forwardNav(g_navChoice)
        ElseIf dgvVaccines.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one vaccine"
        End If
    End Sub
End Class
