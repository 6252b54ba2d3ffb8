''' <summary>
''' Health records of one type (or all) dated within a range, for one animal type (or all). The
''' choices are kept in cHealthQueryScreenVariables while an opened record is shown, so the query
''' comes back as it was.
''' </summary>
Public Class Frm1HealthQuery

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced by every getRecords call; Fillgrid binds the grid to its table.
    ''' </summary>
    Dim dsRecords As New DataSet

    ''' <summary>
    ''' The combo box is filled before setControls so that a restored query can select its saved
    ''' animal type. Setting AcceptButton to BtnClose makes Enter close the form.
    ''' </summary>
    Private Sub Frm1HealthQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Query Health Records"
            SetFormCommonCode()
            FillAnimalTypesComboBox()
            setControls()
            BtnClose.Focus()
            AcceptButton = BtnClose
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1HealthQuery.Frm1HealthQuery_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Me.Icon = New Icon(myIcon)
        ' Drops the first four characters of the form name, so "Frm1HealthQuery" becomes
        ' "HealthQuery".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' When the query returns Nothing, the box keeps only the entries set in the designer.
    ''' </summary>
    Private Sub FillAnimalTypesComboBox()
        Dim dsAnimalTypes As DataSet = animalsDB.GetAnimalTypes("dtAnimalTypes", g_rescueID)
        If dsAnimalTypes Is Nothing Then Exit Sub
        ' The types follow the "All" entry set in the designer.
        For i = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            CmbboxAnimalTypes.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i).Item("animalType"))
        Next
    End Sub

    ''' <summary>
    ''' Restores the last query when the screen comes back from a record opened here; otherwise
    ''' starts with today, all types and all animals.
    ''' </summary>
    Private Sub setControls()
        ' BtnEdit sets active just before it opens a record, and it is cleared at once here. Only
        ' the first load after returning from a record restores the query; closing the form also
        ' clears the flag.
        If cHealthQueryScreenVariables.active Then
            cHealthQueryScreenVariables.active = False
            dtpBeginDate.Value = cHealthQueryScreenVariables.beginDate
            dtpEndDate.Value = cHealthQueryScreenVariables.endDate
            CmbboxAnimalTypes.SelectedItem = cHealthQueryScreenVariables.animalPlural
            Select Case cHealthQueryScreenVariables.recordType
                Case "SOAP"
                    rbSOAP.Checked = True
                Case "Prescription"
                    rbPrescription.Checked = True
                Case "Vaccination"
                    rbVaccination.Checked = True
                Case "Procedure"
                    rbProcedure.Checked = True
                Case "Note"
                    rbNote.Checked = True
                ' "All", or any saved value outside the five types, selects rbAll.
                Case Else
                    rbAll.Checked = True
            End Select
            ' getRecords reads the restored controls and writes the same values back to
            ' cHealthQueryScreenVariables before it queries.
            getRecords()
            ' Selects and scrolls to the record that was opened. If that record is no longer in
            ' the results, for example because it was deleted, no row is selected.
            For i As Integer = 0 To dgvHealthRecords.RowCount - 1
                If g_recordID = dgvHealthRecords.Rows(i).Cells("ID").Value Then
                    dgvHealthRecords.Rows(i).Selected = True
                    dgvHealthRecords.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        Else
            rbAll.Checked = True
            ' Index 0 is the designer's "All" entry.
            CmbboxAnimalTypes.SelectedIndex = 0
            dtpBeginDate.Value = Date.Today
            dtpEndDate.Value = Date.Today
            lblResults.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and the first checked button decides. If none is checked,
    ''' the result is "All".
    ''' </summary>
    Private Function recordType() As String
        If rbSOAP.Checked Then Return "SOAP"
        If rbPrescription.Checked Then Return "Prescription"
        If rbVaccination.Checked Then Return "Vaccination"
        If rbProcedure.Checked Then Return "Procedure"
        If rbNote.Checked Then Return "Note"
        Return "All"
    End Function

    Private Function ValidData() As Boolean
        ' Only the date parts are compared, so the same day for both begin and end is valid.
        If dtpBeginDate.Value.Date > dtpEndDate.Value.Date Then
            lblMessage.Text = "End Date cannot be before Begin Date"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' When validation fails, the grid and the results text keep their earlier contents. The
    ''' criteria are written to cHealthQueryScreenVariables before the query call, which is passed
    ''' only the table name.
    ''' </summary>
    Private Sub getRecords()
        If Not ValidData() Then Exit Sub

        cHealthQueryScreenVariables.beginDate = dtpBeginDate.Value.Date
        cHealthQueryScreenVariables.endDate = dtpEndDate.Value.Date
        cHealthQueryScreenVariables.recordType = recordType()
        cHealthQueryScreenVariables.animalPlural = CmbboxAnimalTypes.Text
        ' The text is empty when nothing is selected in the box; that case is treated as "All".
        If CmbboxAnimalTypes.Text = "All" OrElse CmbboxAnimalTypes.Text = String.Empty Then
            cHealthQueryScreenVariables.animalPlural = "All"
            cHealthQueryScreenVariables.animalSingular = "All"
        Else
            ' Row 0 of g_animalTypesArray holds plural names and row 1 singular names; the animals
            ' table holds the singular.
            cHealthQueryScreenVariables.animalSingular = CmbboxAnimalTypes.Text
            ' For example, if "Dogs" matches g_animalTypesArray(0, 2), then animalSingular becomes
            ' g_animalTypesArray(1, 2). If no plural name matches, the combo text stays as the
            ' singular name.
            For i = 0 To g_noOfAnimalTypes - 1
                If CmbboxAnimalTypes.Text = g_animalTypesArray(0, i) Then
                    cHealthQueryScreenVariables.animalSingular = g_animalTypesArray(1, i)
                    Exit For
                End If
            Next
        End If
        cHealthQueryScreenVariables.animal = cHealthQueryScreenVariables.animalSingular

        dsRecords = healthDB.GetRecordsForHealthQuery("dtHealthRecords")
        Dim count As Integer = 0
        ' When the query returns Nothing, the count stays 0 and Fillgrid does not run, so the grid
        ' keeps its previous binding.
        If dsRecords IsNot Nothing Then
            Fillgrid()
            count = dsRecords.Tables("dtHealthRecords").Rows.Count
        End If

        ' For example, type "SOAP", animal "Dogs" and 1234 rows give "There were 1,234 SOAP
        ' records for Dogs between …". Zero rows show as "0", and the "All" cases drop the type or
        ' the animal from the sentence.
        Dim what As String = If(cHealthQueryScreenVariables.recordType = "All", "health records", cHealthQueryScreenVariables.recordType & " records")
        Dim animals As String = If(cHealthQueryScreenVariables.animalPlural = "All", String.Empty, " for " & cHealthQueryScreenVariables.animalPlural)
        lblResults.Text = "There were " & Format(count, "##,##0") & " " & what & animals & " between " & cHealthQueryScreenVariables.beginDate.ToShortDateString & " and " & cHealthQueryScreenVariables.endDate.ToShortDateString & " inclusive."
    End Sub

    Private Sub Fillgrid()
        dgvHealthRecords.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvHealthRecords.DataSource = dsRecords.Tables("dtHealthRecords")

        ' The IDs stay in the grid, hidden, because opening a row reads them.
        dgvHealthRecords.Columns("ID").Visible = False
        dgvHealthRecords.Columns("animalID").Visible = False
        dgvHealthRecords.Columns("animalName").HeaderText = "Name"
        dgvHealthRecords.Columns("animal").HeaderText = "Animal"
        dgvHealthRecords.Columns("breed").HeaderText = "Breed"
        dgvHealthRecords.Columns("actionDate").HeaderText = "Date"
        dgvHealthRecords.Columns("type").HeaderText = "Type"
        dgvHealthRecords.Columns("kind").HeaderText = "Kind"
        dgvHealthRecords.Columns("tagNumber").HeaderText = "Tag Number"
        dgvHealthRecords.Columns("microchipNumber").HeaderText = "Microchip"
        With dgvHealthRecords.Columns("notes")
            .HeaderText = "Notes"
            .Width = 300
        End With
        ' No row starts selected; setControls selects the returning record afterward.
        dgvHealthRecords.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, BtnEdit, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clears both messages, so a stale note from a record screen does not stay next to the new
    ''' results.
    ''' </summary>
    Private Sub BtnGo_Click(sender As Object, e As EventArgs) Handles BtnGo.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        getRecords()
    End Sub

    ''' <summary>
    ''' Clearing active means the next time the form opens it starts with today's date and "All"
    ''' instead of the last query.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        cHealthQueryScreenVariables.active = False
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    ''' <summary>
    ''' A double-click with no selected row shows the same "Please select a record" prompt as the
    ''' Edit button.
    ''' </summary>
    Private Sub dgvHealthRecords_DoubleClick(sender As Object, e As EventArgs) Handles dgvHealthRecords.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Makes the row's animal the current one and opens the record by its type, as
    ''' Frm1HealthHistory's Edit does.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvHealthRecords.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a record"
            Exit Sub
        End If

        Dim row As DataGridViewRow = dgvHealthRecords.SelectedRows(0)
        ' Each list is cleared and given exactly one item, so the opened screen sees only this
        ' row's record and animal.
        g_recordIDs.Clear()
        g_recordIDs.Add(row.Cells("ID").Value)
        g_recordID = row.Cells("ID").Value
        g_type = row.Cells("type").Value
        g_animalIDs.Clear()
        g_animalIDs.Add(row.Cells("animalID").Value)
        g_animalNames.Clear()
        g_animalNames.Add(row.Cells("animalName").Value)
        animalsDB.setAnimalGlobals()

        g_mode = "edit"
        g_fromReminder = False
        g_requestingForm = Me.Name
        ' Set last, after the selection passed the check, so that only a record actually opened
        ' here makes the query come back when this screen returns.
        cHealthQueryScreenVariables.active = True

        ' A type outside these five leaves g_navChoice at whatever it held before the click.
        Select Case g_type
            Case "Vaccination"
                g_navChoice = "Frm1SingleVaccination"
            Case "Procedure"
                g_navChoice = "Frm1SingleProcedure"
            Case "SOAP"
                g_navChoice = "Frm1SOAP"
            Case "Prescription"
                g_navChoice = "Frm1ViewPrescription"
            Case "Note"
                g_navChoice = "Frm1HealthNote"
        End Select

        navigation.forwardNav(g_navChoice)
    End Sub

End Class
