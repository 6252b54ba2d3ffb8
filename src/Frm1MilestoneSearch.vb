''' <summary>
''' Lists every animal milestone in a grid, lets the user narrow it with filters typed into seven
''' text boxes, and passes the selected milestone on to an edit or detail screen. On load the
''' records are fetched once into dsMilestoneRecs and bound to the grid. After that, each keystroke
''' rebuilds a RowFilter on that table's default view instead of querying again. Before leaving, the
''' filter texts are saved into cMilestoneSearchScreenVariables, and the chosen record ID, animal
''' and allowable date range go into shared globals. When the form loads again with that state
''' active, the filters are restored, the same record is reselected and the flag is cleared.
''' </summary>
Public Class Frm1MilestoneSearch
#Region "variables"

    ''' <summary>
    ''' Holds the dtAnimalMilestones table that the grid binds to and whose default view the filter
    ''' handler rewrites, so it must be loaded before any filter text changes.
    ''' </summary>
    Private dsMilestoneRecs As New DataSet

    ''' <summary>
    ''' Copy of the shared g_requestingForm taken at load, before this form overwrites the global
    ''' when it opens another screen.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty

#End Region

#Region "Startup actions"

    Private Sub Frm1MilestoneSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            lblTitle.Text = "Search Animal Milestones"

            SetFormCommonCode()

            TxtboxMilestoneType.Focus()

            ' Loads and binds the records before the saved filter texts are restored below,
            ' because each Text assignment fires TextChanged, which reads
            ' dsMilestoneRecs.Tables("dtAnimalMilestones").
            GetInfo()

            ' Active only when this form earlier saved its state in
            ' setMilestoneSearchScreenVariables before opening a detail or edit screen.
            If cMilestoneSearchScreenVariables.active Then
                TxtboxMilestoneType.Text = cMilestoneSearchScreenVariables.milestoneType
                TxtboxName.Text = cMilestoneSearchScreenVariables.animalNameText
                TxtboxAnimal.Text = cMilestoneSearchScreenVariables.animalText
                TxtboxHowAcquired.Text = cMilestoneSearchScreenVariables.howAcquiredText
                TxtboxOtherRescue.Text = cMilestoneSearchScreenVariables.otherRescueText
                TxtboxOtherRescueIDNo.Text = cMilestoneSearchScreenVariables.otherRescueIDNoText
                TxtboxNotes.Text = cMilestoneSearchScreenVariables.notesText

                ' The restored filters change which rows the grid shows, so the row whose first
                ' cell matches g_recordID is reselected here and then scrolled into view.
                For i As Integer = 0 To dgvMilestones.RowCount - 1
                    If g_recordID = dgvMilestones(0, i).Value Then
                        dgvMilestones.Rows(i).Selected = True
                        Exit For
                    End If
                Next

                For i As Integer = 0 To dgvMilestones.RowCount - 1
                    If dgvMilestones.Rows(i).Selected Then
                        dgvMilestones.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next

                ' Cleared so that a later fresh opening of the form starts without the old
                ' filters.
                cMilestoneSearchScreenVariables.active = False
            End If

            TxtboxMilestoneType.Select()
            BtnClose.Focus()
            ' Pressing Enter on the form then triggers BtnClose.
            Me.AcceptButton = BtnClose

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1MilestoneSearch.Frm1MilestoneSearch_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()

        g_formWidth = Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim icoAppIcon As Icon = New Icon(myIcon)
        Me.Icon = icoAppIcon

        ' Drops the first four characters of the form name for the caption, e.g.
        ' Frm1MilestoneSearch becomes MilestoneSearch.
        Dim frm As String = Name.Remove(0, 4)
        Text = myAppName & " - " & myAppVersion & " - " & frm

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        CommonHelper.setControlsOne(Me)
    End Sub
    Private Sub GetInfo()

        ' When the query returns Nothing the grid is left unbound.
        dsMilestoneRecs = animalMilestoneDB.GetRecsForAnimalSearch("dtAnimalMilestones")

        If dsMilestoneRecs IsNot Nothing Then
            Fillgrid()
        End If

        ' Counts rows once after binding; typing in the filters does not rerun this, so the label
        ' shows the unfiltered total.
        lblCount.Text = dgvMilestones.Rows.Count & " milestones"
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Binds the grid to the table and sets headers and widths by column name; the hidden ID and
    ''' animalID columns are still read by position in the handlers below.
    ''' </summary>
    Private Sub Fillgrid()

        dgvMilestones.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvMilestones
            .DataSource = dsMilestoneRecs.Tables("dtAnimalMilestones")
        End With

        Dim col As DataGridViewColumn

        col = dgvMilestones.Columns("ID")
        col.Visible = False

        col = dgvMilestones.Columns("animalID")
        col.Visible = False

        col = dgvMilestones.Columns("milestoneDate")
        col.HeaderText = "Date"
        col.Width = 75

        col = dgvMilestones.Columns("milestoneType")
        col.HeaderText = "Milestone"
        col.Width = 80

        col = dgvMilestones.Columns("animalName")
        col.Width = 75
        col.HeaderText = "Name"

        col = dgvMilestones.Columns("animal")
        col.Width = 50
        col.HeaderText = "Type"

        col = dgvMilestones.Columns("howAcquired")
        col.Width = 75
        col.HeaderText = "How Acquired"

        col = dgvMilestones.Columns("otherRescue")
        col.Width = 75
        col.HeaderText = "Other Rescue"

        col = dgvMilestones.Columns("otherRescueIDNo")
        col.Width = 75
        col.HeaderText = "Other Rescue ID"

        col = dgvMilestones.Columns("notes")
        col.Width = 300
        col.HeaderText = "Notes"

        SelectRows()

    End Sub
    Private Sub SelectRows()

        dgvMilestones.ClearSelection()

        ' A single row is always selected; otherwise the row whose first cell equals g_recordID is
        ' selected, and only when g_recordID is positive.
        If dgvMilestones.Rows.Count = 1 Then
            dgvMilestones.Rows(0).Selected = True
        ElseIf g_recordID > 0 Then
            For i As Integer = 0 To dgvMilestones.RowCount - 1
                If g_recordID = dgvMilestones.Rows(i).Cells(0).Value Then
                    dgvMilestones.Rows(i).Selected = True
                    Exit For
                End If
            Next

            ' Scrolls so that the selected row is the first one shown.
            For i As Integer = 0 To dgvMilestones.RowCount - 1
                If dgvMilestones.Rows(i).Selected Then
                    dgvMilestones.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

#End Region

#Region "Filter Grid"

    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TxtboxMilestoneType.TextChanged, TxtboxName.TextChanged, TxtboxAnimal.TextChanged, TxtboxHowAcquired.TextChanged, TxtboxOtherRescue.TextChanged, TxtboxOtherRescueIDNo.TextChanged, TxtboxNotes.TextChanged
        ' The trailing * makes the first six conditions prefix matches, e.g. typing Do in the name
        ' box keeps Dolly and Dodger. Notes use %...% so the text may appear anywhere. All
        ' conditions are joined with AND, and each box's text passes through EscapeLikeValue
        ' before it goes inside the quotes.
        Dim filterTxt As String = String.Format("milestoneType LIKE '{0}*' AND animalName LIKE '{1}*' AND animal LIKE '{2}*' AND howAcquired LIKE '{3}*' AND otherRescue LIKE '{4}*' AND otherRescueIDNo LIKE '{5}*' AND notes LIKE '%{6}%'",
                    EscapeLikeValue(TxtboxMilestoneType.Text),
                      EscapeLikeValue(TxtboxName.Text),
                      EscapeLikeValue(TxtboxAnimal.Text),
                      EscapeLikeValue(TxtboxHowAcquired.Text),
                      EscapeLikeValue(TxtboxOtherRescue.Text),
                      EscapeLikeValue(TxtboxOtherRescueIDNo.Text),
                      EscapeLikeValue(TxtboxNotes.Text))


        ' The grid is bound to this table, so it shows the DefaultView and refreshes as soon as
        ' the filter changes.
        dsMilestoneRecs.Tables("dtAnimalMilestones").DefaultView.RowFilter = filterTxt
    End Sub

#End Region

#Region "Validation"

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Keyboard handling is delegated to CommonHelper, with BtnClose as the only button passed
        ' in.
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Function ValidData() As Boolean

        Return True
    End Function
    Private Sub SetInitialValues()

    End Sub
    Private Function CheckForFormChanges()
        Return False
    End Function

#End Region

#Region "Command button events"

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Clearing the flag means the saved filters are not restored the next time the form opens.
        cMilestoneSearchScreenVariables.active = False
        Me.Close()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty

        If ValidData() Then
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "edit"
        BtnsEditDetailsClicked()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        lblMessage.Text = "Deletion not allowed from this screen"
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            Process.Start("https://help.example/User-Guide-V2/searching_animal_milestones.htm")
        Catch ex As Exception
            ' Any exception from Process.Start is reported with this message.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub BtnDetails_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "view"
        BtnsEditDetailsClicked()
    End Sub

    ''' <summary>
    ''' Shared by the double-click and edit/detail paths. It saves the screen state, loads the
    ''' selected milestone into globals and works out the date range the milestone must fall within.
    ''' Then it opens the screen that matches the milestone type.
    ''' </summary>
    Private Sub BtnsEditDetailsClicked()
        If dgvMilestones.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a milestone"
            Exit Sub
        End If

        g_requestingForm = Me.Name
        g_message = String.Empty

        ' Saved before navigating so that Frm1MilestoneSearch_Load can restore the filters when
        ' the user returns.
        setMilestoneSearchScreenVariables()

        Dim i As Integer
        Dim milestoneType As String = String.Empty

        g_lastMilestoneRecord = False
        ' Defaults that stay in place if the record is not found in the animal's own list below.
        g_lowerDateAllowable = "1900-01-01"
        g_upperDateAllowable = Today

        ' Only the first selected row is used, and the loop exits after it. Cells are read by
        ' position: 0 as record ID, 1 as animal ID, 3 as milestone type and 4 as name, so the
        ' query's column order must match.
        For i = 0 To dgvMilestones.RowCount - 1
            If dgvMilestones.Rows(i).Selected Then
                milestoneType = dgvMilestones(3, i).Value
                g_recordID = dgvMilestones(0, i).Value
                g_animalIDs.Clear()
                g_animalIDs.Add(dgvMilestones(1, i).Value) 'animal ID
                g_animalNames.Clear()
                g_animalNames.Add(dgvMilestones(4, i).Value)

                ' Called only after g_animalIDs and g_animalNames have been reduced to this one
                ' animal.
                animalsDB.setAnimalGlobals()

                Dim ds As DataSet = animalMilestoneDB.GetMilestoneRecsForSingleAnimal("dtAnimalMilestoneRecs", g_animalIDs(0))
                Dim rows As Integer = ds.Tables("dtAnimalMilestoneRecs").Rows.Count
                ' The bounds come from this record's neighbours in the animal's own list, in the
                ' order the query returns them. Example: for rows A, B, C with B selected (j = 1),
                ' the lower bound is A's date and the upper bound is C's.
                For j = 0 To ds.Tables("dtAnimalMilestoneRecs").Rows.Count - 1
                    If g_recordID = ds.Tables("dtAnimalMilestoneRecs").Rows(j).Item("ID") Then
                        If j > 0 Then
                            g_lowerDateAllowable = ds.Tables("dtAnimalMilestoneRecs").Rows(j - 1).Item("milestoneDate")
                        ElseIf j = 0 Then
                            g_lowerDateAllowable = "1/1/1950"
                        End If
                        If j + 1 < ds.Tables("dtAnimalMilestoneRecs").Rows.Count Then
                            g_upperDateAllowable = ds.Tables("dtAnimalMilestoneRecs").Rows(j + 1).Item("milestoneDate")
                        ElseIf ((i + 1) = dgvMilestones.RowCount) Then 'last row is selected
                            g_upperDateAllowable = DateAndTime.Today.ToString("d")
                        End If
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Intake milestones open Frm1EditIntake directly as a new window; every other type goes
        ' through navigation, with g_milestoneType set for the detail screen.
        If milestoneType = "Intake" Then
            cIntakeScreenVariables.active = False
            cIntakeScreenVariables.active = False
            Dim frmEditIntake As New Frm1EditIntake
            frmEditIntake.Show()
        Else
            cMilestoneScreenVariables.active = False
            g_milestoneType = milestoneType
            g_navChoice = "Frm1MilestoneDetail"
            navigation.forwardNav(g_navChoice)
        End If
    End Sub
    ''' <summary>
    ''' Every box except Notes is trimmed, so leading or trailing spaces in the notes search are
    ''' kept when it is restored.
    ''' </summary>
    Private Sub setMilestoneSearchScreenVariables()
        cMilestoneSearchScreenVariables.active = True
        cMilestoneSearchScreenVariables.milestoneType = TxtboxMilestoneType.Text.Trim
        cMilestoneSearchScreenVariables.animalNameText = TxtboxName.Text.Trim
        cMilestoneSearchScreenVariables.animalText = TxtboxAnimal.Text.Trim
        cMilestoneSearchScreenVariables.howAcquiredText = TxtboxHowAcquired.Text.Trim
        cMilestoneSearchScreenVariables.otherRescueText = TxtboxOtherRescue.Text.Trim
        cMilestoneSearchScreenVariables.otherRescueIDNoText = TxtboxOtherRescueIDNo.Text.Trim
        cMilestoneSearchScreenVariables.notesText = TxtboxNotes.Text
    End Sub

#End Region

#Region "Context menus/double clicks "

    ''' <summary>
    ''' Double-click always opens the milestone in edit mode.
    ''' </summary>
    Private Sub dgvMilestones_DoubleClick(sender As Object, e As EventArgs) Handles dgvMilestones.DoubleClick
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "edit"
        BtnsEditDetailsClicked()
    End Sub

#End Region

#Region "Clip board"

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        If dgvMilestones.SelectedCells.Count > 0 Then
            Try
                'Only grab if there is variable count in a cell
                If dgvMilestones.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(dgvMilestones.GetClipboardContent)
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException

                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Handles BtnEdit. It repeats the selection and date-range logic of BtnsEditDetailsClicked but
    ''' always uses edit mode. It also sends intake milestones through navigation as Frm1EditIntake
    ''' instead of creating the form directly.
    ''' </summary>
    Private Sub BtnEdit_Click_1(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If dgvMilestones.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a milestone"
            Exit Sub
        End If

        g_requestingForm = Me.Name
        g_message = String.Empty
        g_mode = "edit"

        setMilestoneSearchScreenVariables()

        Dim i As Integer
        Dim milestoneType As String = String.Empty

        g_lastMilestoneRecord = False
        g_lowerDateAllowable = "1900-01-01"
        g_upperDateAllowable = Today

        For i = 0 To dgvMilestones.RowCount - 1
            If dgvMilestones.Rows(i).Selected Then
                milestoneType = dgvMilestones(3, i).Value
                g_recordID = dgvMilestones(0, i).Value
                g_animalIDs.Clear()
                g_animalIDs.Add(dgvMilestones(1, i).Value) 'animal ID
                g_animalNames.Clear()
                g_animalNames.Add(dgvMilestones(4, i).Value)

                animalsDB.setAnimalGlobals()

                Dim ds As DataSet = animalMilestoneDB.GetMilestoneRecsForSingleAnimal("dtAnimalMilestoneRecs", g_animalIDs(0))
                Dim rows As Integer = ds.Tables("dtAnimalMilestoneRecs").Rows.Count
                For j = 0 To ds.Tables("dtAnimalMilestoneRecs").Rows.Count - 1
                    If g_recordID = ds.Tables("dtAnimalMilestoneRecs").Rows(j).Item("ID") Then
                        If j > 0 Then
                            g_lowerDateAllowable = ds.Tables("dtAnimalMilestoneRecs").Rows(j - 1).Item("milestoneDate")
                        ElseIf j = 0 Then
                            g_lowerDateAllowable = "1/1/1950"
                        End If
                        If j + 1 < ds.Tables("dtAnimalMilestoneRecs").Rows.Count Then
                            g_upperDateAllowable = ds.Tables("dtAnimalMilestoneRecs").Rows(j + 1).Item("milestoneDate")
                        ElseIf ((i + 1) = dgvMilestones.RowCount) Then 'last row is selected
                            g_upperDateAllowable = DateAndTime.Today.ToString("d")
                        End If
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        cMilestoneScreenVariables.active = False
        g_milestoneType = milestoneType

        ' Here both intake and other milestones are opened through navigation.forwardNav; only the
        ' target name differs.
        If g_milestoneType = "Intake" Then
            g_navChoice = "Frm1EditIntake"
        Else
            g_navChoice = "Frm1MilestoneDetail"
        End If


        navigation.forwardNav(g_navChoice)
    End Sub
End Class
