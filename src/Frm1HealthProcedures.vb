''' <summary>
''' Lists animal types in a list box and shows the selected type's health procedures in a grid,
''' loaded through healthProceduresDB. Changing the selection clears and refills the procedures data
''' set and rebinds the grid. Add and edit do not open a form directly: they write the target into
''' globals (g_mode, g_animalType, g_recordID, g_requestingForm) and call navigation.forwardNav, so
''' the next screen reads its input from those globals. Delete gathers the selected IDs into
''' g_recordIDs, sets g_recordID before each DeleteProcedure call, and then reloads the grid.
''' </summary>
Public Class Frm1HealthProcedures
    Dim m_requestingForm As String = String.Empty
    Dim dsAnimalTypes As New DataSet
    Dim dsProcedures As New DataSet
    ''' <summary>
    ''' Set to the list box's current item each time the procedures are reloaded after a selection
    ''' change.
    ''' </summary>
    Dim m_lastAnimalSelected As String = String.Empty

    Private Sub Frm1HealthProcedures_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Health Procedures"
            SetFormCommonCode()
            getAnimalTypes()
            ' Selecting the first item raises SelectedIndexChanged, which loads that animal's
            ' procedures, so the grid has a default selection before g_animalType is restored.
            If lstboxAnimals.Items.Count > 0 Then
                lstboxAnimals.SetSelected(0, True)
            End If

            ' This reselects the animal type last used on the edit screen, which raises
            ' SelectedIndexChanged again and reloads the grid for that type.
            lstboxAnimals.SelectedItem = g_animalType 'we set in edit screen

            lblMessage.Text = g_message
        Catch ex As Exception
            Call CommonHelper.WriteErrorLog("Error occurred:  Frm1HealthProcedures.Frm1HealthProcedures_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm

        BtnClose.Select() 'set focus on close button to avoid nav from ComboBox

        Dim win As Icon
        win = New Icon(myIcon) 'this.Icon is taskbar, myIcon is app icon
        Me.Icon = win

        Dim form_name As String
        ' Drops the first four characters of the form name, so "Frm1HealthProcedures" becomes
        ' "HealthProcedures" in the window caption.
        form_name = Me.Name.Remove(0, 4) 'remove Frm1 prefix
        Me.Text = myAppName & " - " & myAppVersion & " - " & form_name

        Call CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        Call CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub getAnimalTypes()
        dsAnimalTypes.Clear()
        ' The loop below expects the returned set to hold a "dtAnimalTypes" table with an
        ' "animalType" column. Each value becomes one list item.
        dsAnimalTypes = animalTypesDB.getAnimalTypes("dtAnimalTypes")
        For i As Integer = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            lstboxAnimals.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i)("animalType"))
        Next
    End Sub

    Private Sub lstboxAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxAnimals.SelectedIndexChanged
        lblMessage.Text = String.Empty
        Call differentAnimalSelected()
        dgvProcedures.Focus()
    End Sub

    Private Sub differentAnimalSelected()
        ' The old set is cleared before getProcedures replaces it with a fresh one.
        dsProcedures.Clear()
        getProcedures()
        dgvProcedures.ClearSelection()
        m_lastAnimalSelected = lstboxAnimals.SelectedItem

    End Sub

    Private Sub getProcedures()
        Dim selectedAnimal As String = lstboxAnimals.SelectedItem
        dsProcedures = healthProceduresDB.GetProcedures(selectedAnimal, "dtProcedures")
        ' With no data set or no rows, the grid is first bound to an empty one-column table so
        ' that the previous animal's rows disappear.
        If dsProcedures IsNot Nothing AndAlso dsProcedures.Tables("dtProcedures").Rows.Count > 0 Then
        Else
            Dim dtMembers = New DataTable
            dtMembers.Columns.Add("ID")
            dgvProcedures.DataSource = dtMembers
        End If
        ' A null result is swapped for an empty DataSet, so later Clear calls still have an object
        ' to work on, and FillGrid is skipped. An empty but non-null result still goes through
        ' FillGrid.
        If dsProcedures Is Nothing Then
            dsProcedures = New DataSet
            Exit Sub
        End If
        Call FillGrid()
    End Sub

    Private Sub FillGrid()
        With dgvProcedures
            .DataSource = dsProcedures.Tables("dtProcedures")
        End With

        ' The ID column stays at index 0 while hidden, and edit and delete read the ID from that
        ' position.
        With dgvProcedures.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With

        With dgvProcedures.Columns("proced")
            .Width = 170
            .HeaderText = "Procedure"
        End With
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        'nav back is handled in mdiMain form_Closed which performs navigation.closeForm("cls")
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://www.help.example/User-Guide-V2/creating_and_managing_health_procedures.htm")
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
        g_animalType = lstboxAnimals.SelectedItem

        ' Blocks navigation when the list box has no selection.
        If Not String.IsNullOrEmpty(g_animalType) Then
            g_navChoice = "Frm1HealthProcedure"
            Call navigation.forwardNav(g_navChoice)
        Else
            lblMessage.Text = "Please select a animal type"
        End If
    End Sub

    Private Sub dgvProcedures_DoubleClick(sender As Object, e As EventArgs) Handles dgvProcedures.DoubleClick
        Call BtnEdit_Click(sender, e)
    End Sub


    'reload current dataview from the dataset after a db command has been processed
    Private Sub refreshDgvProcedures()
        dsProcedures.Clear()
        getProcedures()
        dgvProcedures.ClearSelection()
    End Sub

    Private Sub dgvProcedures_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProcedures.CellContentClick
        lblMessage.Text = String.Empty
        g_message = String.Empty
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_mode = "edit"
        ' SelectedRows counts only fully selected rows. Editing needs exactly one.
        If dgvProcedures.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a procedure"
            Exit Sub
        End If
        If dgvProcedures.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one procedure"
            Exit Sub
        End If
        g_requestingForm = Me.Name
        ' The first selected row wins. Its column 0 value becomes g_recordID for the edit screen.
        For i = 0 To dgvProcedures.Rows.Count - 1
            If dgvProcedures.Rows(i).Selected = True Then
                'skip dgvProcedures.Rows(i).Cells("ID") its blank- use this trick instead
                g_recordID = dgvProcedures.Item(0, i).Value
                Exit For
            End If
        Next i
        g_navChoice = "Frm1HealthProcedure"
        Call navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_recordIDs.Clear()
        If dgvProcedures.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a procedure"
            Exit Sub
        End If
        Dim procedureName As String = String.Empty
        For i = 0 To dgvProcedures.Rows.Count - 1
            If dgvProcedures.Rows(i).Selected = True Then
                ' Overwritten for each selected row, so the single-item confirmation names the
                ' last selected row.
                procedureName = dgvProcedures.Item(1, i).Value.ToString
                If IsDBNull(dgvProcedures.Item(0, i)) = True Then
                Else
                    g_recordIDs.Add(dgvProcedures.Item(0, i).Value)
                End If
            End If
        Next

        Dim returnValue As DialogResult
        ' The generic prompt appears only when two or more IDs were collected. With one ID, the
        ' prompt names the procedure.
        If g_recordIDs.Count > 1 Then
            returnValue = MessageBox.Show("Confirm deletion of multiple procedures", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            returnValue = MessageBox.Show("Confirm deletion of " & procedureName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If

        Select Case returnValue
            Case Windows.Forms.DialogResult.OK
                ' DeleteProcedure takes no arguments, so g_recordID must be set before each call.
                ' Three selected IDs mean three calls in list order.
                For i = 0 To g_recordIDs.Count - 1
                    g_recordID = g_recordIDs.Item(i)
                    healthProceduresDB.DeleteProcedure()
                Next
                g_message = String.Empty
                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple Procedure deleted"
                Else
                    lblMessage.Text = procedureName & " Deleted"
                End If
                ' Reloads the current animal's procedures so deleted rows leave the grid. Cancel
                ' changes nothing.
                refreshDgvProcedures()
            Case Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
End Class
