''' <summary>
''' Lists the prescription records of the current animal in a grid and routes the user to add,
''' view/edit, delete or attachment screens. On load the form copies shared globals (photo,
''' identification, message, requesting form) into its controls. It then fetches records for the
''' first entry of g_animalIDs and binds them to the grid. Edit and Delete first require exactly one
''' selected row, read that row's first cell into g_recordID, and set g_requestingForm before
''' handing control to forwardNav or backwardNav. Other screens communicate with this form only
''' through these g_ globals.
''' </summary>
Public Class Frm1Prescriptions
    ''' <summary>
    ''' Copied from g_requestingForm during SetFormCommonCode at load time.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced on every getPrescriptions call; FillGrid reads its "dtPrescriptionRecord" table as
    ''' the grid's data source.
    ''' </summary>
    Dim dsPrescriptions As New DataSet

    '=======================================================
    '   form handlers
    '=======================================================
    Private Sub Frm1Prescriptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Prescriptions"

            ' Common setup runs before the data load, so g_message is already shown in lblMessage
            ' by the time the grid is filled.
            SetFormCommonCode()
            getPrescriptions()

            BtnClose.Select()
            BtnClose.Focus()
            ' Making Close the accept button means Enter closes the form unless another control
            ' handles the key first.
            Me.AcceptButton = BtnClose

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Prescriptions.Frm1Prescriptions_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim i As New Icon(myIcon)                               ' set form icon
        Me.Icon = i
        ' Drops the first four characters of the form name, so "Frm1Prescriptions" becomes
        ' "Prescriptions" in the title bar.
        Dim formName As String = Me.Name.Remove(0, 4)                         ' set form name
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)                           ' set color, match label to image
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub getPrescriptions()
        dgvPrescriptions.ClearSelection()

        ' get any more prescriptions
        dsPrescriptions = GetPrescriptionRecordByID("dtPrescriptionRecord", g_animalIDs(0))
        ' When the query returns Nothing or an empty table, the grid is left unbound.
        If dsPrescriptions IsNot Nothing Then
            If dsPrescriptions.Tables("dtPrescriptionRecord").Rows.Count > 0 Then
                '  prescription(s) returned
                FillGrid()
            End If
        End If
    End Sub

    Private Sub FillGrid()
        dgvPrescriptions.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold) ' Set header font to Bold
        With dgvPrescriptions
            ' Binding generates one grid column per table column, so the column names below must
            ' exist in the returned table.
            .DataSource = dsPrescriptions.Tables("dtPrescriptionRecord")
        End With

        ' The hidden columns stay in the grid, and Edit and Delete still read the row's first cell
        ' as the record ID.
        With dgvPrescriptions.Columns("ID")
            .Visible = False                    ' hide PK 
        End With

        With dgvPrescriptions.Columns("animalID")
            .Visible = False
        End With

        With dgvPrescriptions.Columns("actionDate")
            .Width = 75
            .HeaderText = "Action Date"
        End With

        With dgvPrescriptions.Columns("clinic")
            .Width = 70
            .HeaderText = "Clinic"
        End With

        With dgvPrescriptions.Columns("veterinarian")
            .Width = 70
            .HeaderText = "Veterinarian"
        End With

        With dgvPrescriptions.Columns("kind")
            .Width = 200
            .HeaderText = "Kind"
        End With

        With dgvPrescriptions.Columns("notes")
            .Width = 210
            .HeaderText = "Special Instructions"
        End With
    End Sub

    Private Sub SetInitialValues()

    End Sub

    Private Function CheckForFormChanges()
        ' Always reports no unsaved changes.
        Return False
    End Function


    '__________________________________________________________
    '   navigation code
    '==========================================================
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            ' handle missing URL
            lblMessage.Text = String.Empty
            ' Clears the shared message as well, so it does not reappear when another form loads
            ' and copies g_message.
            g_message = String.Empty
            Process.Start("https://www.userguide.example/User-Guide-V2/adding_and_managing_prescriptions.htm")
        Catch ex As Exception
            ' Any failure to launch the help page is reported to the user here instead of
            ' propagating.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnAddNewEvent_Click(sender As Object, e As EventArgs) Handles BtnAddNewEvent.Click
        ' Mode and requesting form are set before navigating so the target form knows to start a
        ' new record and which form to return to.
        g_mode = "addNew"
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Prescription"
        forwardNav(g_navChoice)
    End Sub


    Private Sub dgvPrescriptions_DoubleClick(sender As Object, e As EventArgs) Handles dgvPrescriptions.DoubleClick
        ' Double-clicking reuses the Edit handler, including its one-row selection check.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim rowIndex As Integer

        If dgvPrescriptions.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a prescription"
            Exit Sub
        ElseIf dgvPrescriptions.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one prescription"
            Exit Sub
        End If

        ' have one row selected
        g_requestingForm = Me.Name
        ' Finds the single selected row, then stops scanning through the Exit For below.
        For rowIndex = 0 To dgvPrescriptions.RowCount - 1 Step 1
            If dgvPrescriptions.Rows(rowIndex).Selected Then
                g_recordID = dgvPrescriptions.Item(0, rowIndex).Value
                Select Case MessageBox.Show("Are you sure you want to delete this entry?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        Dim result As Boolean = DeleteRecord(CInt(g_recordID))
                        ' Related med reminder records are removed only when the prescription
                        ' itself was deleted.
                        If result Then DeleteMedPrescriptionRecords()

                        If Not result Then
                            g_message = "Prescription not deleted"
                        Else
                            g_message = "Prescription and med reminders deleted"
                        End If
                        ' The outcome travels in g_message, which a form using SetFormCommonCode
                        ' shows in lblMessage on load.
                        backwardNav()
                        Me.Close()
                    Case Windows.Forms.DialogResult.No
                        'do nothing
                    Case Windows.Forms.DialogResult.Cancel
                        ' Cancel and No both leave the record untouched. No ends through the Exit
                        ' For, Cancel by leaving the sub.
                        Exit Sub
                End Select
                Exit For
            End If
        Next
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim rowIndex As Integer
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Select Case dgvPrescriptions.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select a prescription"

            Case 1
                ' The loop does not stop early, but exactly one row is selected in this case, so
                ' g_recordID gets that row's value.
                For rowIndex = 0 To dgvPrescriptions.RowCount - 1 Step 1
                    If dgvPrescriptions.Rows(rowIndex).Selected Then
                        g_recordID = dgvPrescriptions.Item(0, rowIndex).Value
                    End If
                Next
                g_requestingForm = Me.Name
                g_mode = "edit"
                g_navChoice = "Frm1ViewPrescription"
                forwardNav(g_navChoice)

            Case Is > 1
                lblMessage.Text = "You may only select one prescription"

            Case Else
                ' do nothing

        End Select
    End Sub

    Private Sub BtnAttachments_Click(sender As Object, e As EventArgs) Handles BtnAttachments.Click
        ' Tags the attachments screen with the "Animal" entity before navigating.
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        forwardNav(g_navChoice)
    End Sub

End Class
