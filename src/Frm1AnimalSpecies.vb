''' <summary>
''' Lists animal types from animalTypesDB in a list box and, whenever the chosen type changes, loads
''' that type's species from animalSpeciesDB into the grid. Adding and editing hand off to the
''' "Frm1AnimalSpecie" screen by setting shared globals such as g_mode, g_animalType, g_recordID and
''' g_requestingForm before calling forwardNav. Deleting collects the IDs of the selected rows,
''' deletes each one through g_recordID, and then reloads the grid. The types must be loaded before
''' any selection is made, because each selection change triggers the species load.
''' </summary>
Public Class Frm1AnimalSpecies
    Private m_requestingForm As String = String.Empty
    Private dsAnimalTypes As New DataSet
    Private dsAnimalSpecies As New DataSet
    ''' <summary>
    ''' Starts empty, so the first real selection always differs from it and causes a species load.
    ''' </summary>
    Private m_lastAnimalSelected As String = String.Empty

    Private Sub Frm1AnimalSpecies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Animal Species"
            SetFormCommonCode()
            getAnimalTypes()

            ' The guard stops SetSelected from being called on an empty list, and selecting index
            ' 0 raises SelectedIndexChanged, which fills the grid.
            If lstboxAnimals.Items.Count > 0 Then
                lstboxAnimals.SetSelected(0, True)
            End If

            ' Reselects the type kept in g_animalType by another screen; if it is already
            ' selected, the m_lastAnimalSelected check skips a second load.
            lstboxAnimals.SelectedItem = g_animalType

            lblMessage.Text = g_message
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AnimalSpecies.Frm1AnimalSpecies_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub getAnimalTypes()
        dsAnimalTypes = animalTypesDB.getAnimalTypes("dtAnimalTypes")

        For row As Integer = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            lstboxAnimals.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(row).Item("animalType"))
        Next
    End Sub

    Private Sub lstboxAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxAnimals.SelectedIndexChanged
        ' Stops the grid from reloading when the same type is chosen again.
        If lstboxAnimals.SelectedItem <> m_lastAnimalSelected Then

            lblMessage.Text = String.Empty

            ' The grid stays bound to the old table, so if the lookup below returns Nothing, the
            ' grid shows as empty rather than stale.
            dsAnimalSpecies.Clear()

            getAnimalSpecies()

            ' Binding can leave a row selected; clearing it makes Edit and Delete require an
            ' explicit choice.
            dgvSpecies.ClearSelection()

            m_lastAnimalSelected = lstboxAnimals.SelectedItem

            dgvSpecies.Focus()

        End If
    End Sub

    Private Sub getAnimalSpecies()
        Dim selectedAnimal As String = lstboxAnimals.SelectedItem

        dsAnimalSpecies = animalSpeciesDB.getAnimalSpecies("dtAnimalSpecies", selectedAnimal)
        ' The empty DataSet in place of Nothing keeps the later Clear calls from failing.
        If dsAnimalSpecies Is Nothing Then
            dsAnimalSpecies = New DataSet
            Exit Sub
        End If

        FillGrid()

    End Sub

    Private Sub FillGrid()
        dgvSpecies.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvSpecies
            ' The bound table must have "ID" and "specie" columns, because both are fetched by
            ' name below.
            .DataSource = dsAnimalSpecies.Tables("dtAnimalSpecies")
        End With

        ' Hidden but still column 0, which Edit and Delete read by index to get the record ID.
        With dgvSpecies.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With

        With dgvSpecies.Columns("specie")
            .Width = 170
            .HeaderText = "Specie"
        End With
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        BtnClose.Select()

        Dim formIcon As Icon = New Icon(myIcon)

        Me.Icon = formIcon

        ' Drops the first four characters, so "Frm1AnimalSpecies" becomes "AnimalSpecies".
        Dim trimmedFormName As String = Me.Name.Remove(0, 4)

        Me.Text = myAppName & " - " & myAppVersion & " - " & trimmedFormName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        g_objectIdentification = String.Empty
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Lets the next screen know which form requested it and in which mode.
        g_requestingForm = Me.Name
        g_mode = "addNew"
        g_animalType = lstboxAnimals.SelectedItem

        ' With nothing selected in the list, g_animalType is empty and navigation is refused.
        If Not String.IsNullOrEmpty(g_animalType) Then
            g_navChoice = "Frm1AnimalSpecie"
            forwardNav(g_navChoice)
        Else
            lblMessage.Text = "Please select a animal type"
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            Process.Start("https://docs.example/User-Guide-V2/creating_and_managing_animal_species.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub dgvSpecies_DoubleClick(sender As Object, e As EventArgs) Handles dgvSpecies.DoubleClick
        ' Reuses the edit path, including its selection checks.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub refreshDgvSpecies()
        dsAnimalSpecies.Clear()

        getAnimalSpecies()

        dgvSpecies.ClearSelection()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_mode = "edit"

        If dgvSpecies.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a species"
            Exit Sub
        End If

        If dgvSpecies.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one species"
            Exit Sub
        End If

        g_requestingForm = Me.Name

        ' Only the first selected row in grid order is taken; the earlier count check has already
        ' made sure there is exactly one.
        For Each dgvRow As DataGridViewRow In dgvSpecies.Rows
            If dgvRow.Selected Then
                g_recordID = dgvSpecies(0, dgvRow.Index).Value
                Exit For
            End If
        Next

        g_navChoice = "Frm1AnimalSpecie"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        ' Cleared first, so IDs from an earlier deletion are not deleted again.
        g_recordIDs.Clear()

        If dgvSpecies.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a species"
            Exit Sub
        End If

        Dim species As String = String.Empty

        For Each dgvRow As DataGridViewRow In dgvSpecies.Rows
            If dgvRow.Selected Then
                ' Ends up holding the name from the last selected row, which the single-deletion
                ' prompt and message use.
                species = dgvSpecies(1, dgvRow.Index).Value.ToString
                If Not IsDBNull(dgvSpecies(0, dgvRow.Index)) Then
                    g_recordIDs.Add(CStr(dgvSpecies(0, dgvRow.Index).Value))
                End If
            End If
        Next

        'confirm before deletion
        Dim selection As DialogResult

        ' More than one ID gets a generic prompt; otherwise the prompt names the species.
        If g_recordIDs.Count > 1 Then
            selection = MessageBox.Show("Confirm deletion of multiple species", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            selection = MessageBox.Show("Confirm deletion of " & species, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If

        Select Case selection
            Case DialogResult.OK
                For index As Integer = 0 To g_recordIDs.Count - 1
                    ' DeleteAnimalSpecie takes no arguments, so each ID is passed through
                    ' g_recordID.
                    g_recordID = g_recordIDs(index)
                    DeleteAnimalSpecie()
                Next

                g_message = String.Empty

                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple animal Species deleted"
                Else
                    lblMessage.Text = species & " Deleted"
                End If

                ' Reloads the same type's species, so the deleted rows disappear from the grid.
                refreshDgvSpecies()

            Case DialogResult.Cancel
        End Select
    End Sub
End Class
