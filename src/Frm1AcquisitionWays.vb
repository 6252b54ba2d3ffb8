' Shows the acquisition ways from acquisitionWaysDB in a grid and lets the user add, edit or
' delete them. Loading applies the shared form layout, fetches the dataset and binds the grid. Add
' and edit do not open the detail form themselves: they set shared globals such as
' g_requestingForm, g_mode, g_recordID and g_navChoice, then call navigation.forwardNav, which
' acts on them. Delete gathers the selected IDs into g_recordIDs, asks for confirmation, then sets
' g_recordID before each DeleteAcquisitionWay call and reloads the grid.
Imports System.Data.SQLite

Public Class Frm1AcquisitionWays
    ''' <summary>
    ''' Captures g_requestingForm when the form loads, before the add, edit and delete paths
    ''' overwrite that global with this form's name.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the table "dtAcquisitionWays" and is replaced by each fetch; the grid stays bound to
    ''' whichever table was last bound.
    ''' </summary>
    Dim dsAcquisitionWays As New DataSet
    ''' <summary>
    ''' Set for each selected row during delete, so with several rows selected it holds the last one
    ''' in grid order.
    ''' </summary>
    Dim s_acquisitionWay As String = String.Empty

    Private Sub Frm1AcquisitionWays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Manage Acquisition Ways"

            'call the sub that performs all the common code
            SetFormCommonCode()

            GetAcquisitionWays()

            SetInitialValues()

        Catch ex As Exception
            'log errors
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AcquisitionWays.Frm1AcquisitionWays_Load: " & ex.Message & " : " & ex.StackTrace)
            'display error message
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        'set message
        lblMessage.Text = g_message

        BtnClose.Select()

        Dim ico As New Icon(myIcon)
        Me.Icon = ico

        Dim frmName As String = Me.Name
        ' Strips the first four characters of the form name, so "Frm1AcquisitionWays" becomes
        ' "AcquisitionWays" in the caption.
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmName.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetAcquisitionWays()
        dsAcquisitionWays = acquisitionWaysDB.GetAcquisitionWays("dtAcquisitionWays")

        ' The fetch may return Nothing, and an empty table is left unbound, so an empty result
        ' leaves the grid as it was.
        If Not dsAcquisitionWays Is Nothing Then
            If dsAcquisitionWays.Tables("dtAcquisitionWays").Rows.Count > 0 Then
                FillGrid()
            End If
        End If
    End Sub

    Private Sub FillGrid()
        dgvAcquisitionWays.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvAcquisitionWays
            .DataSource = dsAcquisitionWays.Tables("dtAcquisitionWays")
        End With

        Dim idColumn As DataGridViewColumn = dgvAcquisitionWays.Columns("ID")
        ' The ID column stays in the grid although hidden, because edit and delete read the record
        ' ID from cell index 0.
        idColumn.Width = idColumn.MinimumWidth  ' just in case it becomes visible
        idColumn.Visible = False

        Dim Column As DataGridViewColumn = dgvAcquisitionWays.Columns("acquisitionWay")
        Column.Width = 170
        Column.HeaderText = "Acquisition Way"
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes key presses to the shared handler, with BtnClose as the only button supplied.
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        Dim PassedValidation As Boolean = True

        Return passedValidation
    End Function

    Private Sub SetInitialValues()

    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click

        ' Clearing the identification and setting "addNew" makes the detail form start blank.
        g_objectIdentification = String.Empty
        lblMessage.Text = String.Empty
        g_message = String.Empty

        g_requestingForm = Me.Name

        g_mode = "addNew"
        g_navChoice = "Frm1AcquisitionWay"

        ' forwardNav reads the globals set above, so they must be assigned before this call.
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub BtnDetails_Click(sender As Object, e As EventArgs)
        g_message = String.Empty
        lblMessage.Text = String.Empty

        g_mode = "view"

        BtnDetailsOrEditClicked()
    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty

        If ValidData() = False Then
            Exit Sub
        End If

    End Sub

    Private Sub refreshDgvAcquisitionWays()
        dsAcquisitionWays.Clear()
        GetAcquisitionWays()
        dgvAcquisitionWays.ClearSelection()
    End Sub

    Private Sub BtnDetailsOrEditClicked()

        ' make sure at least one way is selected
        If dgvAcquisitionWays.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an acquisition way"
            Exit Sub
        End If

        ' Multi-selection is rejected because only one record ID can be handed to the detail form.
        If dgvAcquisitionWays.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one acquisition way"
            Exit Sub
        End If

        g_requestingForm = Me.Name

        For r As Integer = 0 To dgvAcquisitionWays.Rows.Count - 1
            If dgvAcquisitionWays.Rows(r).Selected = True Then
                g_recordID = CLng(dgvAcquisitionWays(0, r).Value)
                g_animalType = CStr(dgvAcquisitionWays(1, r).Value)
                Exit For
            End If
        Next

        g_mode = "edit"

        g_navChoice = "Frm1AcquisitionWay"

        navigation.forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Double-clicking reuses the edit path, including its selection checks.
    ''' </summary>
    Private Sub dgvAcquisitionWays_DoubleClick(sender As Object, e As EventArgs) Handles dgvAcquisitionWays.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Opens the user guide page; if that fails, a message box is shown instead of an
            ' unhandled error.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_animal_acquisition_ways.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click

        g_message = String.Empty
        lblMessage.Text = String.Empty

        ' make sure at least one way is selected
        If dgvAcquisitionWays.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an acquisition way"
            Exit Sub
        End If

        If dgvAcquisitionWays.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one acquisition way"
            Exit Sub
        End If

        g_requestingForm = Me.Name

        ' Scans all rows to find the index of the first selected one. Column 0 is read as the ID
        ' and column 1 as the way's name, which depends on the column order of the fetched table.
        For r As Integer = 0 To dgvAcquisitionWays.Rows.Count - 1
            If dgvAcquisitionWays.Rows(r).Selected = True Then
                g_recordID = CLng(dgvAcquisitionWays(0, r).Value)
                g_animalType = CStr(dgvAcquisitionWays(1, r).Value)
                Exit For
            End If
        Next

        g_mode = "edit"

        g_navChoice = "Frm1AcquisitionWay"

        navigation.forwardNav(g_navChoice)


    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        lblMessage.Text = String.Empty

        'clear the record id's just in case we're picking up old single record after using multiples
        g_recordIDs.Clear()

        If dgvAcquisitionWays.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an acquisition way"
            Exit Sub
        End If

        ' IDs are stored as strings and turned back into Long with CLng before each delete.
        For r As Integer = 0 To dgvAcquisitionWays.Rows.Count - 1
            If dgvAcquisitionWays.Rows(r).Selected = True Then
                s_acquisitionWay = dgvAcquisitionWays(1, r).Value.ToString
                g_recordIDs.Add(CStr(dgvAcquisitionWays(0, r).Value))
            End If
        Next

        Dim response As DialogResult

        ' Two or more selected rows give the generic prompt; a single row names the way, for
        ' example "Confirm deletion of " followed by its name.
        If g_recordIDs.Count > 1 Then
            response = MessageBox.Show("Confirm deletion of multiple ways" _
                                               , "Are you sure?" _
                                               , MessageBoxButtons.OKCancel _
                                               , MessageBoxIcon.Question)
        Else
            response = MessageBox.Show("Confirm deletion of " & s_acquisitionWay _
                                               , "Are you sure?" _
                                               , MessageBoxButtons.OKCancel _
                                               , MessageBoxIcon.Question)
        End If

        Select Case response
            Case Windows.Forms.DialogResult.OK
                For w As Integer = 0 To g_recordIDs.Count - 1
                    ' DeleteAcquisitionWay takes no argument and works from g_recordID, so the ID
                    ' must be set just before each call.
                    g_recordID = CLng(g_recordIDs(w))
                    acquisitionWaysDB.DeleteAcquisitionWay()
                Next

                'if user deleted a record that was cancelled, the message will be out of sync with the record status
                g_message = String.Empty

                If g_recordIDs.Count > 1 Then
                    lblMessage.Text = "Multiple acquisition ways deleted"
                Else
                    lblMessage.Text = s_acquisitionWay & " Deleted"
                End If

                ' Clearing the dataset first empties the table the grid is bound to, so the grid
                ' shows no rows even when the reload returns none and the grid is not rebound.
                refreshDgvAcquisitionWays()

            ' Cancel does nothing; the IDs stay in g_recordIDs until the next delete clears them.
            Case Windows.Forms.DialogResult.Cancel
        End Select
    End Sub

End Class
