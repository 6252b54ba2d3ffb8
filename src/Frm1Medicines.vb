Public Class Frm1Medicines
    Private dsMedicines As DataSet = New DataSet
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1Medicines_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Manage Medicines"

            'call the shared routine that sets some common message
            'default for each from to reset these
            SetFormCommonCode()

            'get the medicines for display
            GetInfo()

            'select medicines row
            SelectRows()

            'set the default button for the form
            Me.AcceptButton = BtnClose

            'Set focus on button
            BtnClose.Select()

        Catch ex As Exception
            ' The full stack trace goes to the log; the user only sees a generic message.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Medicines.Frm1Medicines_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        'width is used when navigating back to here so users 
        'start from the same screen position
        g_formWidth = Me.Width

        'used for Close b/c will take us back to the form that 
        'requested the current form open
        m_requestingForm = g_requestingForm

        'used when returning from a child form to display some
        'text messags to end user
        lblMessage.Text = g_message

        'set the icon on each form
        Dim ico As System.Drawing.Icon
        ico = New Icon(myIcon)
        Me.Icon = ico

        'set the text at the top left of each form
        'we remove the form prefix so its not showing here
        Dim firstFourChars As String = Me.Name.Remove(0, 4)
        Me.Text = "" + myAppName + " - " + myAppVersion + " - " + firstFourChars

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub
    Private Sub GetInfo()
        Dim dsMedicines As DataSet

        dsMedicines = medicinesDB.GetMedicines("dtMedicines")
        If Not dsMedicines Is Nothing Then
            ' Fillgrid runs only when the table has rows. Its column lookups by name need a bound
            ' table, so an empty result leaves the grid unbound and SelectRows loops zero times.
            If dsMedicines.Tables("dtMedicines").Rows.Count > 0 Then
                Call Fillgrid(dsMedicines)
            End If

        End If
    End Sub
    Private Sub Fillgrid(ByVal dsMedicines)

        dgvMedicines.ColumnHeadersDefaultCellStyle.Font _
          = New Font(DefaultFont, FontStyle.Bold)

        dgvMedicines.DataSource = dsMedicines.Tables("dtMedicines")

        dgvMedicines.Columns("ID").Visible = False

        dgvMedicines.Columns("medicineName").Width = 150
        dgvMedicines.Columns("medicineName").HeaderText = "Medicine Name"
        dgvMedicines.Columns("medicineName").Visible = True

        dgvMedicines.Columns("usedFor").HeaderText = "Used For"

        dgvMedicines.Columns("usedFor").Visible = True

    End Sub
    Private Sub SelectRows()
        For i As Integer = 0 To dgvMedicines.RowCount - 1
            ' Relies on the first grid column holding the record ID and the second the medicine
            ' name. Changing the column order returned by GetMedicines breaks this and the
            ' Cells(1) reads below.
            If g_medicineID = dgvMedicines.Rows(i).Cells(0).Value Then
                dgvMedicines.Rows(i).Selected = True
            End If
        Next

        ' Scrolls the first selected row into view. If no row matched g_medicineID, nothing is
        ' selected and the grid keeps its scroll position.
        For i As Integer = 0 To dgvMedicines.RowCount - 1
            If dgvMedicines.Rows(i).Selected Then
                dgvMedicines.FirstDisplayedScrollingRowIndex = i
                Exit For
            End If
        Next
    End Sub
    'this sub is the place to add key press events
    'this one is for the Add/Close button press
    'all other presses occur on a from by form basis
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
        g_message = String.Empty

        If dgvMedicines.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a medicine"
            Exit Sub
        End If

        If (dgvMedicines.RowCount > 0) Then
            For j As Integer = 0 To dgvMedicines.RowCount - 1
                If dgvMedicines.Rows(j).Selected Then

                    g_recordID = dgvMedicines.Rows(j).Cells(0).Value
                    g_medicineName = dgvMedicines.Rows(j).Cells(1).Value
                    Exit For
                End If
            Next
            Dim result As DialogResult = MessageBox.Show("Confirm Deletion of " + g_medicineName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If result = DialogResult.OK Then
                healthDB.DeleteMedicineRecord()
                g_message = (g_medicineName + " deleted")
                g_requestingForm = Me.Name
                Call navigation.backwardNav()
                Me.Close()
                Exit Sub
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If
        End If
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            Dim address As String = "https://www.helpdocs.example/user-guide/adding_and_managing_medicines.htm"
            Process.Start(address)
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        'set variables
        Call setMessages()

        'set requesting form so a return to this form is done
        g_requestingForm = Me.Name

        'will trigger an insert rather than update
        g_mode = "addNew"

        g_navChoice = "Frm1Medicine"
        Call navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub dgvMedicines_DoubleClick(sender As Object, e As EventArgs) Handles dgvMedicines.DoubleClick
        ' Double-click goes through the same selection check as the Edit button.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub setMessages()
        lblMessage.Text = String.Empty
        g_message = String.Empty
    End Sub

    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_message = String.Empty

        ' SelectedRows counts only whole selected rows, so clicking a single cell still leaves it
        ' at zero and shows the prompt.
        If dgvMedicines.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a medicine"
            Exit Sub
        End If

        If (dgvMedicines.RowCount > 0) Then
            ' When several rows are selected, only the first one in grid order is used.
            For j As Integer = 0 To dgvMedicines.RowCount - 1
                If dgvMedicines.Rows(j).Selected Then

                    g_recordID = dgvMedicines.Rows(j).Cells(0).Value
                    g_medicineName = dgvMedicines.Rows(j).Cells(1).Value
                    Exit For
                End If
            Next
            Dim result As DialogResult = MessageBox.Show("Confirm Deletion of " + g_medicineName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If result = DialogResult.OK Then
                ' No argument is passed, so the row chosen above reaches the delete only through
                ' g_recordID and g_medicineName.
                healthDB.DeleteMedicineRecord()
                ' Setting g_message before navigating lets the next form show it in its lblMessage
                ' at load.
                g_message = (g_medicineName + " deleted")
                g_requestingForm = Me.Name
                ' The target form is opened before this one closes.
                Call navigation.backwardNav()
                Me.Close()
                Exit Sub
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call setMessages()

        If dgvMedicines.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a medicine"
            Exit Sub
        End If

        g_mode = "edit"

        If (dgvMedicines.RowCount > 0) Then
            ' Same first-selected-row rule as delete. g_mode is set to "edit" before this so the
            ' next form updates instead of inserting.
            For j As Integer = 0 To dgvMedicines.RowCount - 1
                If dgvMedicines.Rows(j).Selected Then

                    g_recordID = dgvMedicines.Rows(j).Cells(0).Value
                    g_medicineName = dgvMedicines.Rows(j).Cells(1).Value
                    Exit For
                End If
            Next

            g_requestingForm = Me.Name
            g_navChoice = "Frm1Medicine"
            Call navigation.forwardNav(g_navChoice)
        End If
    End Sub

End Class
