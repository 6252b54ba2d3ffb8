''' <summary>
''' Lets the user pick an animal type and then list, add, edit or delete that animal's vaccination
''' types in a grid. On load the list box is filled once with animal types; each selection change
''' reloads the grid through differentAnimalSelected, getVaccinationTypes and FillGrid. The form
''' shares state with other forms only through globals: g_recordID, g_recordIDs, g_mode,
''' g_animalType and g_requestingForm carry the choice to the database layer or to the next form
''' opened by navigation.forwardNav. Delete, add and edit each set these globals before making the
''' call that reads them.
''' </summary>
Public Class Frm1VaccinationTypes
    Private m_requestingForm As String = String.Empty
    Private dsAnimalTypes As DataSet = New DataSet
    Private dsVaccinationTypes As DataSet = New DataSet
    Private m_lastAnimalSelected As String = String.Empty

    Private Sub Frm1VaccinationTypes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Vaccination Types"

            SetFormCommonCode()

            getAnimalTypes()
            ' Selecting the first item raises SelectedIndexChanged, so the grid is already loaded
            ' before the next line tries to reselect the animal held in g_animalType.
            If lstboxAnimals.Items.Count > 0 Then
                lstboxAnimals.SetSelected(0, True)
            End If

            lstboxAnimals.SelectedItem = g_animalType

            lblMessage.Text = g_message
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1VaccinationTypes.Frm1VaccinationTypes_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' The calling form's name is copied here because this form's Add and Edit buttons
        ' overwrite g_requestingForm with their own name.
        m_requestingForm = g_requestingForm

        ' to give focus to the screen (lose focus for textboxes)
        BtnClose.Select()

        Dim myAppFormIcon As New Icon(My.Resources.myIcon)
        Me.Icon = myAppFormIcon

        ' Drops the first four characters of the form name, so for Frm1VaccinationTypes the
        ' caption ends in "VaccinationTypes".
        Dim myAppFormName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & myAppFormName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub getAnimalTypes()
        ' Items are appended to the list box without clearing it, so this is run only once, from
        ' Load.
        dsAnimalTypes.Clear()
        dsAnimalTypes = animalTypesDB.getAnimalTypes("dtAnimalTypes")

        For i As Integer = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            lstboxAnimals.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i).Item("animalType"))
        Next
    End Sub

    Private Sub lstboxAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxAnimals.SelectedIndexChanged
        lblMessage.Text = String.Empty

        differentAnimalSelected()

        dgvVaccinationTypes.Focus()
    End Sub

    Private Sub differentAnimalSelected()
        ' Clearing the old DataSet first empties the table the grid is still bound to. If the new
        ' animal has no vaccination types, FillGrid is skipped and the grid shows empty instead of
        ' the previous animal's rows.
        dsVaccinationTypes.Clear()

        getVaccinationTypes()
        dgvVaccinationTypes.ClearSelection()
        m_lastAnimalSelected = lstboxAnimals.SelectedItem
    End Sub

    Private Sub getVaccinationTypes()
        Dim vaccAnimal As String = lstboxAnimals.SelectedItem

        dsVaccinationTypes = vaccinationTypesDB.GetVaccinationTypes("dtVaccinationTypes", vaccAnimal)

        If Not dsVaccinationTypes Is Nothing Then
            If dsVaccinationTypes.Tables("dtVaccinationTypes").Rows.Count > 0 Then
                FillGrid()
            End If
        Else
            ' An empty DataSet replaces Nothing so later Clear calls have an object to act on.
            dsVaccinationTypes = New DataSet
        End If

    End Sub

    ''' <summary>
    ''' The returned table must contain "ID" and "vaccinationType" columns. The delete and edit
    ''' handlers read cells by position, with column 0 as the ID and column 1 as the type name, so
    ''' the column order matters too.
    ''' </summary>
    Private Sub FillGrid()
        With dgvVaccinationTypes
            .DataSource = dsVaccinationTypes.Tables("dtVaccinationTypes")
        End With

        With dgvVaccinationTypes.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvVaccinationTypes.Columns("vaccinationType")
            .Width = 170
            .HeaderText = "Type"
        End With

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_recordIDs.Clear()

        If dgvVaccinationTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccination type"
            Exit Sub
        End If

        ' After the loop this holds the name of the last selected row in grid order. It is used
        ' only in the single-row messages.
        Dim vaccinationType As String = String.Empty
        For rowIndex As Integer = 0 To dgvVaccinationTypes.Rows.Count - 1
            If dgvVaccinationTypes.Rows(rowIndex).Selected = True Then
                vaccinationType = dgvVaccinationTypes(1, rowIndex).Value.ToString
                If IsDBNull(dgvVaccinationTypes(0, rowIndex)) = False Then
                    g_recordIDs.Add(CStr(dgvVaccinationTypes(0, rowIndex).Value))
                End If
            End If
        Next

        Dim dlgDR As DialogResult
        If g_recordIDs.Count > 1 Then
            dlgDR = MessageBox.Show("Confirm deletion of multiple vaccination types", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            dlgDR = MessageBox.Show("Confirm deletion of " & vaccinationType, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If

        Select Case dlgDR
            Case Windows.Forms.DialogResult.OK
                ' The database call takes its key from the global g_recordID, so it is set before
                ' each call, one call per collected ID.
                For ix As Integer = 0 To g_recordIDs.Count - 1
                    g_recordID = CLng(g_recordIDs(ix))
                    vaccinationTypesDB.deleteVaccinationType()
                Next

                g_message = String.Empty
                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple vacination type deleted"
                Else
                    lblMessage.Text = vaccinationType & " Deleted"
                End If

                ' Reloads the grid for the same animal so the deleted rows disappear and nothing
                ' is left selected.
                refreshDgvVaccinationTypes()

            ' Cancel does nothing; the collected IDs stay in g_recordIDs until the next delete
            ' clears them.
            Case Windows.Forms.DialogResult.Cancel
        End Select
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Opens the help page with the system's default handler. Any failure only shows a
            ' message box.
            Process.Start("https://help.shelter-app.example/User-Guide-V2/creating_and_managing_vaccination_types.htm")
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

        ' The chosen animal is passed to the next form through g_animalType; with nothing selected
        ' the form is not opened.
        g_animalType = lstboxAnimals.SelectedItem

        If Not String.IsNullOrEmpty(g_animalType) Then
            g_navChoice = "Frm1VaccinationType"
            navigation.forwardNav(g_navChoice)
        Else
            lblMessage.Text = "Please select a animal type"
        End If

    End Sub

    Private Sub refreshDgvVaccinationTypes()
        dsVaccinationTypes.Clear()
        getVaccinationTypes()

        dgvVaccinationTypes.ClearSelection()
    End Sub

    Private Sub dgvVaccinationTypes_DoubleClick(sender As Object, e As EventArgs) Handles dgvVaccinationTypes.DoubleClick
        g_mode = "edit"
        ' Reuses the edit handler, so double-clicking follows the same one-row check.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click

        ' Editing needs exactly one selected row, because only one ID can be passed through
        ' g_recordID.
        If dgvVaccinationTypes.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a vaccination type"
            Exit Sub
        End If

        If dgvVaccinationTypes.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one vaccination type"
            Exit Sub
        End If

        g_mode = "edit"

        g_requestingForm = Me.Name

        For rowIndex As Integer = 0 To dgvVaccinationTypes.Rows.Count - 1
            If dgvVaccinationTypes.Rows(rowIndex).Selected = True Then
                g_recordID = CLng(dgvVaccinationTypes(0, rowIndex).Value) 'this is the ID for the vaccination_type.
                Exit For
            End If
        Next

        g_navChoice = "Frm1VaccinationType"
        ' The opened form reads g_mode, g_recordID and g_requestingForm, which were set above.
        navigation.forwardNav(g_navChoice)


    End Sub
End Class
