''' <summary>
''' Every completed health entry of every animal, filtered as the user types. Opening a row makes its
''' animal the current one and opens the entry by its type, as Frm1HealthHistory's Edit does.
''' </summary>
Public Class Frm1HealthSearch

    ''' <summary>
    ''' GetInfo fills it; the filter is set on the DefaultView of its table.
    ''' </summary>
    Private dsHealthEntries As New DataSet
    Dim m_requestingForm As String = String.Empty

    ''' <summary>
    ''' GetInfo runs before the name box gets focus, so typing begins with the full list. Enter
    ''' presses BtnClose.
    ''' </summary>
    Private Sub Frm1HealthSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Search Health Records"
            SetFormCommonCode()
            GetInfo()
            TxtboxName.Select()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1HealthSearch.Frm1HealthSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Me.Icon = New Icon(myIcon)
        ' Drops the first four characters of the form name, so "Frm1HealthSearch" becomes
        ' "HealthSearch".
        Text = myAppName & " - " & myAppVersion & " - " & Name.Remove(0, 4)

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' If the query returns Nothing, the grid stays unbound and the count shows however many rows
    ''' the grid already had.
    ''' </summary>
    Private Sub GetInfo()
        dsHealthEntries = healthDB.GetHealthEntries("dtHealthEntries")
        If dsHealthEntries IsNot Nothing Then
            Fillgrid()
        End If
        lblCount.Text = dgvHealthEntries.Rows.Count & " entries"
    End Sub

    Private Sub Fillgrid()
        dgvHealthEntries.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvHealthEntries.DataSource = dsHealthEntries.Tables("dtHealthEntries")

        ' ID and animalID stay in the grid, hidden, because opening a row reads them.
        dgvHealthEntries.Columns("ID").Visible = False
        dgvHealthEntries.Columns("animalID").Visible = False
        dgvHealthEntries.Columns("animalName").HeaderText = "Name"
        dgvHealthEntries.Columns("animal").HeaderText = "Animal"
        dgvHealthEntries.Columns("breed").HeaderText = "Breed"
        dgvHealthEntries.Columns("clinic").HeaderText = "Clinic"
        dgvHealthEntries.Columns("type").HeaderText = "Type"
        dgvHealthEntries.Columns("kind").HeaderText = "Kind"
        dgvHealthEntries.Columns("tagNumber").HeaderText = "Tag Number"
        dgvHealthEntries.Columns("microchipNumber").HeaderText = "Microchip"
        With dgvHealthEntries.Columns("notes")
            .HeaderText = "Notes"
            .Width = 300
        End With

        ' Coming back from an entry selects it again.
        dgvHealthEntries.ClearSelection()
        ' A g_recordID of 0 skips the search. An ID that is not in the grid leaves no row
        ' selected.
        If g_recordID > 0 Then
            For i As Integer = 0 To dgvHealthEntries.RowCount - 1
                If g_recordID = dgvHealthEntries.Rows(i).Cells("ID").Value Then
                    dgvHealthEntries.Rows(i).Selected = True
                    dgvHealthEntries.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Name, animal, type and kind match from their start, notes anywhere. Empty values count as
    ''' empty text, so a row with no kind stays while the kind box is empty.
    ''' </summary>
    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxName.TextChanged, TxtboxAnimal.TextChanged, TxtboxType.TextChanged, TxtboxKind.TextChanged, TxtboxNotes.TextChanged
        ' TextChanged can fire before GetInfo has loaded the table, for example from designer
        ' text, and the filter would then have no table to work on.
        If dsHealthEntries Is Nothing OrElse dsHealthEntries.Tables("dtHealthEntries") Is Nothing Then Exit Sub
        ' For example, Name "Bel" and Notes "limp" give animalName LIKE 'Bel*' and notes LIKE
        ' '*limp*'. An empty box becomes '*', which matches every row. Each box goes through
        ' EscapeLikeValue because its text is placed inside a quoted LIKE pattern.
        Dim filterTxt As String = String.Format("IsNull(animalName,'') LIKE '{0}*' AND IsNull(animal,'') LIKE '{1}*' AND IsNull(type,'') LIKE '{2}*' AND IsNull(kind,'') LIKE '{3}*' AND IsNull(notes,'') LIKE '*{4}*'",
                                                EscapeLikeValue(TxtboxName.Text),
                                                EscapeLikeValue(TxtboxAnimal.Text),
                                                EscapeLikeValue(TxtboxType.Text),
                                                EscapeLikeValue(TxtboxKind.Text),
                                                EscapeLikeValue(TxtboxNotes.Text))
        ' The grid is bound to this table, so it shows only the rows of the DefaultView that pass
        ' the new filter.
        dsHealthEntries.Tables("dtHealthEntries").DefaultView.RowFilter = filterTxt
        ' The count is read after the filter is set, so it shows the rows left visible.
        lblCount.Text = dgvHealthEntries.Rows.Count & " entries"
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, BtnEdit, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub dgvHealthEntries_DoubleClick(sender As Object, e As EventArgs) Handles dgvHealthEntries.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' With no selected row, nothing is changed and no form opens.
        If dgvHealthEntries.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an entry"
            Exit Sub
        End If

        Dim row As DataGridViewRow = dgvHealthEntries.SelectedRows(0)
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

        ' No query state is saved here. When this form returns, Fillgrid finds the row again
        ' through g_recordID.
        g_mode = "edit"
        g_fromReminder = False
        g_requestingForm = Me.Name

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
