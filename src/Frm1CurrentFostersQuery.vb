''' <summary>
''' Shows every animal currently in foster care in a grid, lets the user filter it by animal name,
''' copy selected cells, and open the milestone detail for one chosen row. On load,
''' getCurrentFosters fetches the "dtCurrentFosters" table into dsFosters, and only when it has rows
''' does Fillgrid bind it, hide the ID columns and call SelectRows to restore a prior selection.
''' Much of its state is shared through g_ globals: g_recordID links the row chosen in BtnEdit_Click
''' to the row SelectRows reselects, and DoPreNav with PopulateAnimalIds fills the animal and people
''' lists that forwardNav's target form reads. Navigation needs exactly one selected row.
''' </summary>
Public Class Frm1CurrentFostersQuery
    Private m_choice As String = String.Empty
    ''' <summary>
    ''' Holds the dataset from animalMilestoneDB; the name filter reads its "dtCurrentFosters"
    ''' table, so this field must keep the same instance the grid is bound to.
    ''' </summary>
    Dim dsFosters As New DataSet
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1CurrentFostersQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Current Fosters"
            SetFormCommonCode()

            lblResults.Text = String.Empty
            getCurrentFosters()
            TxtboxAnimalName.Select()

            BtnClose.Focus()
            ' Pressing Enter anywhere on the form closes it, since BtnClose is the accept button.
            Me.AcceptButton = BtnClose

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1CurrentFostersQuery.Frm1CurrentFostersQuery_Load: " & _
                                   ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        ' Set Common Visual Characteristics
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim myIcon As New Icon(My.Resources.myIcon)
        Me.Icon = myIcon
        ' Drops the first four characters of the form name for the caption, e.g.
        ' "Frm1CurrentFostersQuery" becomes "CurrentFostersQuery".
        Dim frm As String = Me.Name.Remove(0, 4)

        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & frm
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'Call KeyDown subroutine for function key processing.
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub
#Region "Control Handlers"
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://docs.example/User-Guide-V2/querying_current_fosters.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub
#End Region
#Region "CurrentFosters"
    Private Sub getCurrentFosters()
        dsFosters = animalMilestoneDB.GetCurrentFosters("dtCurrentFosters")
        If Not dsFosters Is Nothing Then
            ' The grid is bound only when rows exist, so with no fosters it stays unbound and the
            ' name filter below is skipped.
            If dsFosters.Tables("dtCurrentFosters").Rows.Count > 0 Then

                Fillgrid()
            End If

        End If
        ' The count comes from the grid rather than the table, so it is whatever rows the grid
        ' holds at the time of loading.
        lblResults.Text = "Animals in Foster Care - " & dgvFosters.Rows.Count
    End Sub

    Private Sub Fillgrid()
        dgvFosters.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvFosters
            ' Binding must come before the column settings below, because the named columns only
            ' exist once the table is the data source.
            .DataSource = dsFosters.Tables("dtCurrentFosters")
        End With
        With dgvFosters.Columns("animalID")
            .Visible = False
        End With
        With dgvFosters.Columns("personID")
            .Visible = False
        End With
        With dgvFosters.Columns("milestoneID")
            .Visible = False
        End With
        With dgvFosters.Columns("animalName")
            .Width = 75
            .HeaderText = "Animal Name"
        End With

        With dgvFosters.Columns("lastName")
            .Width = 110
            .HeaderText = "Fosterers Last Name"
        End With
        With dgvFosters.Columns("firstName")
            .HeaderText = "Fosterers First Name"
            .Width = 110

        End With
        With dgvFosters.Columns("street")
            .HeaderText = "Street"
            .Width = 110

        End With
        With dgvFosters.Columns("city")
            .HeaderText = "City"
            .Width = 110
        End With
        With dgvFosters.Columns("state")
            .HeaderText = "State"
            .Width = 110
        End With
        With dgvFosters.Columns("zip")
            .HeaderText = "Zip"
            .Width = 110
        End With
        With dgvFosters.Columns("phone")
            .HeaderText = "Phone"
            .Width = 110
        End With
        With dgvFosters.Columns("email")
            .HeaderText = "Email"
            .Width = 110
        End With

        With dgvFosters.Columns("notes")
            .HeaderText = "Notes"
            .Width = 350
        End With

        ' Selection is applied after binding and layout, since setting the data source resets the
        ' grid's selection.
        SelectRows()
    End Sub

    Private Sub DoPreNav()
        lblMessage.Text = String.Empty
        g_message = String.Empty

        PopulateAnimalIds()
        ' With zero or several rows selected there is no single animal, so the animal name and
        ' identification globals are cleared instead of set.
        If g_animalIDs.Count = 1 Then
            setAnimalGlobals()
        Else
            g_animalName = String.Empty
            g_objectIdentification = String.Empty
        End If
        ' People globals are reset here; BtnEdit_Click refills them after this call for the chosen
        ' row.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_fromReminder = False

    End Sub

    Private Sub PopulateAnimalIds()
        g_animalIDs.Clear()
        g_animalNames.Clear()
        g_rowNumbers.Clear()

        Dim rowIndex As Integer

        If dgvFosters.RowCount > 0 Then
            ' Walks rows in grid order, so the three lists stay aligned index for index, e.g.
            ' selecting rows 1 and 4 gives g_rowNumbers of 1 and 4 with the matching ID and name
            ' at the same positions.
            For rowIndex = 0 To dgvFosters.RowCount - 1
                If dgvFosters.Rows(rowIndex).Selected = True Then
                    g_animalIDs.Add(dgvFosters.Rows(rowIndex).Cells(0).Value)
                    g_animalNames.Add(dgvFosters.Rows(rowIndex).Cells(3).Value)
                    g_rowNumbers.Add(rowIndex)
                End If
            Next
        End If
    End Sub

#End Region
#Region "Events"

    Private Sub TxtboxAnimalName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxAnimalName.TextChanged
        ' Filtering is skipped while the bound table has no rows, which includes a load with no
        ' current fosters. A filter that hides every row still lets a later change filter again.
        If dgvFosters.DataSource IsNot Nothing AndAlso CType(dgvFosters.DataSource, DataTable).Rows.Count > 0 Then
            gridFilter(TxtboxAnimalName, "animalName", dsFosters, "dtCurrentFosters", dgvFosters)
        End If
    End Sub

    Private Sub dgvFosters_DoubleClick(sender As Object, e As EventArgs) Handles dgvFosters.DoubleClick
        BtnEdit_Click(sender, e)

    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        If dgvFosters.SelectedCells.Count > 0 Then
            Try
                If dgvFosters.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' SetDataObject throws ExternalException when another process holds the
                    ' clipboard, which the handler below reports instead of failing.
                    Clipboard.SetDataObject(dgvFosters.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If

            Catch ex As System.Runtime.InteropServices.ExternalException

                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub

    Private Sub SelectRows()
        dgvFosters.ClearSelection()
        ' A lone row is always selected; otherwise a row is selected only when g_recordID is
        ' positive and matches column 2, and if none matches nothing is selected.
        If dgvFosters.Rows.Count = 1 Then
            dgvFosters.Rows(0).Selected = True
        Else
            If g_recordID > 0 Then
                Dim idx As Integer
                For idx = 0 To dgvFosters.RowCount - 1
                    ' Column 2 holds the same value BtnEdit_Click stores into g_recordID, so the
                    ' row last sent to milestone detail is the one found here.
                    If g_recordID = dgvFosters.Rows(idx).Cells(2).Value Then
                        dgvFosters.Rows(idx).Selected = True
                        Exit For
                    End If
                Next idx
                Dim i As Integer
                ' Scrolls so the first selected row is the top visible row; when no row matched,
                ' no scroll happens.
                For i = 0 To dgvFosters.RowCount - 1
                    If dgvFosters.Rows(i).Selected = True Then
                        dgvFosters.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next
            End If

        End If
    End Sub
#End Region
#Region "Navigation"

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_requestingForm = Me.Name
        ' DoPreNav runs before the selection checks, so the animal globals are rebuilt even when
        ' the method exits early below.
        DoPreNav()

        m_choice = "Milestone Detail"
        Dim i As Integer = 0
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_message = String.Empty
        g_milestoneType = "Foster"

        If dgvFosters.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a row"
            Exit Sub
        ElseIf dgvFosters.SelectedRows.Count = 1 Then
            ' With exactly one selected row, this loop stops at its index, which the following
            ' lines use to read columns 1 and 2.
            For i = 0 To dgvFosters.RowCount - 1
                If dgvFosters.Rows(i).Selected = True Then
                    Exit For
                End If

            Next
            g_peopleIDs.Add(dgvFosters(1, i).Value)
            g_recordID = dgvFosters(2, i).Value
            g_peopleIDs.Add(dgvFosters(1, i).Value)

            ' Called only after the person IDs are added, since it works from the g_peopleIDs just
            ' filled.
            cPeople.getPersonalInfo()

        ElseIf dgvFosters.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may only select one row"
            Exit Sub
        End If
        ' Reached only in the single-row case, because both other branches exit first.
        g_mode = "edit"
        g_navChoice = "Frm1MilestoneDetail"
        forwardNav(g_navChoice)

    End Sub
#End Region

End Class
