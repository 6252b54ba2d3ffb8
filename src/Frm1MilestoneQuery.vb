''' <summary>
''' Queries an animal shelter's milestone records (intakes, adoptions, transfers, deaths and so on)
''' for one milestone type, animal type and date range. It shows the records in a grid with a count
''' sentence and dollar totals, and hands one selected row to an edit form. A query starts from the
''' Go label or a change of animal type and runs through getRecords, which validates and builds the
''' parameters, then getQueryRecords, which loads the dataset, binds the grid through Fillgrid and
''' computes totals. Before navigating away, BtnEdit_Click stores IDs and date bounds in shared g_
''' globals and marks mQscreenVar active. setControls uses that flag on the next load to restore the
''' screen and rerun the query.
''' </summary>
Public Class Frm1MilestoneQuery

    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced by each query. The name filter and the record count in
    ''' improveGridAppearanceAndGetTotals both read its dtMilestoneQueryRecs table.
    ''' </summary>
    Dim dsRecords As New DataSet
    Dim dtRecords As New DataTable
    Dim m_recordCount As Integer = 0
    ''' <summary>
    ''' Running totals summed by improveGridAppearanceAndGetTotals and reset to zero by getRecords
    ''' before each query.
    ''' </summary>
    Dim m_totalAmounts As Double = 0
    Dim m_totalFees As Double = 0
    ''' <summary>
    ''' Saved screen state: milestone, animal type forms, dates and both label texts. Its active
    ''' flag, set in BtnEdit_Click, makes setControls restore this state when the form loads again.
    ''' </summary>
    Private mQscreenVar As New cMilestoneQueryScreenVariables

    ''' <summary>
    ''' The combo box is filled before setControls because setControls selects one of its items by
    ''' value.
    ''' </summary>
    Private Sub Frm1MilestoneQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Query Animal Milestones"
            SetFormCommonCode()
            dateConversion()
            FillAnimalTypesComboBox()
            setControls()
            Call SetInitialValues()

            TxtboxAnimalName.Select()

            ' The animal name box is selected first, then focus moves to Close. With AcceptButton
            ' set, Enter closes the form.
            BtnClose.Focus()
            AcceptButton = BtnClose

        Catch ex As Exception
            ' Any failure during setup is logged with its stack trace, and the user sees only a
            ' generic message.
            WriteErrorLog("Error occurred:  Frm1MilestoneQuery.Frm1MilestoneQuery_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Runs in one of two modes. When mQscreenVar is active, it clears the flag so the restore
    ''' happens only once, puts back labels, dates and the milestone radio button, reruns the saved
    ''' query and reselects the remembered animal. Otherwise it resets the screen to Intakes for
    ''' today.
    ''' </summary>
    Private Sub setControls()


        If mQscreenVar.active Then
            mQscreenVar.active = False
            lblResults.Text = mQscreenVar.lblResultsText
            lblTotalDollars.Text = mQscreenVar.lblTotalDollarsText
            dtpBeginDate.Value = mQscreenVar.beginDate
            dtpEndDate.Value = mQscreenVar.endDate

            ' With "All" copied into the singular form, the query receives "All" rather than a
            ' singular animal name.
            If mQscreenVar.animalPlural = "All" Then
                mQscreenVar.animalSingular = mQscreenVar.animalPlural
            End If

            ' These strings must match the ones getRecords assigns from the radio buttons, or no
            ' button is restored.
            If mQscreenVar.milestone = "Intake" Then
                rbIntakes.Checked = True
            ElseIf mQscreenVar.milestone = "Adoption" Then
                rbAdoption.Checked = True
            ElseIf mQscreenVar.milestone = "Adoption Return" Then
                rbAdoptionReturn.Checked = True
            ElseIf mQscreenVar.milestone = "Lost" Then
                rbLost.Checked = True
            ElseIf mQscreenVar.milestone = "Found" Then
                rbFound.Checked = True
            ElseIf mQscreenVar.milestone = "Released" Then
                rbReleased.Checked = True
            ElseIf mQscreenVar.milestone = "Death" Then
                rbDeath.Checked = True
            ElseIf mQscreenVar.milestone = "ReIntake" Then
                rbReIntakes.Checked = True
            ElseIf mQscreenVar.milestone = "Transfer" Then
                rbTransfers.Checked = True
            ElseIf mQscreenVar.milestone = "Foster" Then
                rbFosters.Checked = True
            ElseIf mQscreenVar.milestone = "Foster Return" Then
                rbFosterReturns.Checked = True
            ElseIf mQscreenVar.milestone = "Returned to Owner" Then
                rbReturnsToOwner.Checked = True
            End If
            ' Setting the item can raise SelectedIndexChanged, which reruns the query through
            ' getRecords; the milestone is restored first so that query is the saved one.
            CmbboxAnimalTypes.SelectedItem = mQscreenVar.animalPlural
            ' Filling the grid clears its selection, so the rows are reselected afterwards.
            getQueryRecords(mQscreenVar.milestone, mQscreenVar.animalSingular, mQscreenVar.beginDate, mQscreenVar.endDate)

            ' Column 0 holds the milestone record ID and column 1 the animal ID, as BtnEdit_Click
            ' reads them. The outer loop exits after its first pass, so only g_animalIDs(0) is
            ' looked up. BtnEdit_Click stores a single ID there.
            If g_animalIDs.Count > 0 Then
                If (mQscreenVar.milestone = "Intakes") Then
                    For i = 0 To g_animalIDs.Count - 1
                        For j = 0 To dgvMilestones.RowCount - 1
                            If g_animalIDs(i) = dgvMilestones.Item(0, j).Value Then
                                dgvMilestones.Rows(j).Selected = True
                                Exit For
                            End If
                        Next
                        Exit For
                    Next

                Else
                    For i = 0 To g_animalIDs.Count - 1
                        For j = 0 To dgvMilestones.RowCount - 1
                            If g_animalIDs(i) = dgvMilestones.Item(1, j).Value Then
                                dgvMilestones.Rows(j).Selected = True
                                Exit For
                            End If
                        Next
                        Exit For
                    Next

                End If

                ' Scrolls the grid so the first selected row is visible.
                For i = 0 To dgvMilestones.RowCount - 1
                    If dgvMilestones.Rows(i).Selected = True Then
                        dgvMilestones.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next
            End If


        Else
            ' Default state when no saved screen is being restored.
            rbIntakes.Checked = True
            dgvMilestones.ClearSelection()
            lblResults.Text = String.Empty
            lblTotalDollars.Text = String.Empty
            dtpBeginDate.Value = Date.Today
            dtpEndDate.Value = Date.Today
        End If

    End Sub

    ''' <summary>
    ''' Copies the requesting form name and pending message from globals and sets the icon and
    ''' window title. It then applies the shared layout routines.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim MyNewIcon As New Icon(myIcon)
        Me.Icon = MyNewIcon

        ' Drops the first four characters of the form name, so "Frm1MilestoneQuery" becomes
        ' "MilestoneQuery" in the title.
        Dim MyFormName As String = Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & MyFormName

        Call CommonControlLocationOne(lblTitle, lblMessage, Me)
        Call setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Applies the shared date formatting to both range pickers.
    ''' </summary>
    Private Sub dateConversion()
        Call dateTimePickerDateConversion(dtpBeginDate)
        Call dateTimePickerDateConversion(dtpEndDate)
    End Sub

    ''' <summary>
    ''' Adds each animalType value for the current rescue, in the order the table returns them.
    ''' </summary>
    Private Sub FillAnimalTypesComboBox()
        Dim dsAnimalTypes As New DataSet
        dsAnimalTypes = animalsDB.GetAnimalTypes("dtAnimalTypes", g_rescueID)
        For i = 0 To dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count - 1
            Me.CmbboxAnimalTypes.Items.Add(dsAnimalTypes.Tables("dtAnimalTypes").Rows(i).Item("animalType"))
        Next
    End Sub

    ''' <summary>
    ''' Binds the query table to the grid, hides the three ID columns and sets headers and widths.
    ''' Each named column must exist in the returned table for its With block to work.
    ''' </summary>
    Private Sub Fillgrid(dsRecords)
        Me.dgvMilestones.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvMilestones
            .DataSource = dsRecords.Tables("dtMilestoneQueryRecs")
        End With

        ' The hidden ID columns stay in the grid, so BtnEdit_Click and setControls can still read
        ' them by index.
        With dgvMilestones.Columns("ID")
            .Visible = False
        End With
        With dgvMilestones.Columns("animalID")
            .Visible = False
        End With
        With dgvMilestones.Columns("personID")
            .Visible = False
        End With

        With dgvMilestones.Columns("milestoneDate")
            .HeaderText = "Milestone Date"
            .Width = 70
        End With

        With dgvMilestones.Columns("animalName")
            .HeaderText = "Name"
            .Width = 70
        End With

        With dgvMilestones.Columns("animal")
            .HeaderText = "Animal"
            .Width = 50
        End With

        With dgvMilestones.Columns("milestoneType")
            .Width = 75
            .HeaderText = "Milestone"
        End With

        With dgvMilestones.Columns("howAcquired")
            .Width = 110
            .HeaderText = "How Acquired"
        End With

        With dgvMilestones.Columns("otherRescue")
            .HeaderText = "Other Shelter"
        End With

        With dgvMilestones.Columns("lastName")
            .Width = 80
            .HeaderText = "Last Name"
        End With

        With dgvMilestones.Columns("firstName")
            .Width = 80
            .HeaderText = "First Name"
        End With

        With dgvMilestones.Columns("phone")
            .Width = 80
            .HeaderText = "Phone"
        End With

        With dgvMilestones.Columns("email")
            .Width = 80
            .HeaderText = "Email"
        End With

        With dgvMilestones.Columns("fee")
            .Width = 50
            .HeaderText = "Fee Paid"
        End With

        With dgvMilestones.Columns("amount")
            .Width = 50
            .HeaderText = "Amount Rec'd"
        End With

        With dgvMilestones.Columns("notes")
            .Width = 100
            .HeaderText = "Notes"
        End With

        With dgvMilestones.Columns("dateOfBirth")
            .Width = 100
            .HeaderText = "Date of Birth"
        End With

        ' Binding can leave a row selected. Clearing it means Edit requires an explicit choice.
        dgvMilestones.ClearSelection()
    End Sub

    ''' <summary>
    ''' Works by cell index, so it depends on the column order of the returned table. Cells 14 and
    ''' 13 feed the amount and fee totals. Cell 9 is blanked when it reads "System Record" (and cell
    ''' 10 is not null) or "N/A". Fee and amount cells that are not above zero are rewritten as 0
    ''' after being added to the totals.
    ''' </summary>
    Private Sub improveGridAppearanceAndGetTotals()
        For i = 0 To Me.dgvMilestones.Rows.Count - 1

            m_totalAmounts += dgvMilestones.Rows(i).Cells(14).Value
            m_totalFees += dgvMilestones.Rows(i).Cells(13).Value

            If Not IsDBNull(dgvMilestones.Rows(i).Cells(10).Value) Then
                If dgvMilestones.Rows(i).Cells(9).Value = "System Record" Then dgvMilestones.Rows(i).Cells(9).Value = String.Empty
            End If
            If Not IsDBNull(dgvMilestones.Rows(i).Cells(9).Value) Then
                If dgvMilestones.Rows(i).Cells(9).Value = "N/A" Then dgvMilestones.Rows(i).Cells(9).Value = String.Empty
            End If
            If dgvMilestones.Rows(i).Cells(13).Value > 0 Then
            Else
                dgvMilestones.Rows(i).Cells(13).Value = 0
            End If
            If dgvMilestones.Rows(i).Cells(14).Value > 0 Then
            Else
                dgvMilestones.Rows(i).Cells(14).Value = 0
            End If
        Next

        ' The count comes from the dataset table, not the grid, so the grid's name filter does not
        ' change it.
        m_recordCount = dsRecords.Tables("dtMilestoneQueryRecs").Rows.Count
        lblResults.Text = setlblResultsText()

        lblTotalDollars.Text = setlblTotalDollarsText()

        dgvMilestones.ClearSelection()

    End Sub

    ''' <summary>
    ''' Builds the results sentence and stores it in mQscreenVar so setControls can restore it. For
    ''' example, 1234 adoptions of "Dogs" gives "There were 1,234 Dogs adopted between ...
    ''' inclusive.", because the "##,##0" format adds the thousands separator and shows 0 as "0".
    ''' </summary>
    Private Function setlblResultsText()
        ' There were xx animals taken in between m/d/yyyy and m/d/yyyy inclusive
        Dim animalPluralText As String = String.Empty
        ' For "All", the noun is "animals", except for returns to owner and reintakes, where it is
        ' left empty.
        If mQscreenVar.animalPlural = "All" Then
            If rbReturnsToOwner.Checked Or rbReIntakes.Checked Then
                animalPluralText = String.Empty
            Else
                animalPluralText = "animals"
            End If
        Else
            animalPluralText = mQscreenVar.animalPlural
        End If


        Dim milestoneText As String = String.Empty
        If mQscreenVar.milestone = "Intake" Then
            milestoneText = "Intakes"
        ElseIf mQscreenVar.milestone = "ReIntake" Then
            milestoneText = "ReIntakes"
        ElseIf mQscreenVar.milestone = "Adoption" Then
            milestoneText = "adopted"
        ElseIf mQscreenVar.milestone = "Adoption Return" Then
            milestoneText = "returned"
        ElseIf mQscreenVar.milestone = "Death" Then
            milestoneText = "that died"
        Else
            milestoneText = mQscreenVar.milestone
        End If

        Dim formattedRecordCount As String = Format(m_recordCount, "##,##0")
        If mQscreenVar.milestone = "Intake" Then
            lblResults.Text = "There were " & formattedRecordCount & " " & animalPluralText & " taken in between " & mQscreenVar.beginDate & " and " & mQscreenVar.endDate & " inclusive."
        Else
            lblResults.Text = "There were " & formattedRecordCount & " " & animalPluralText & " " & milestoneText & " between " & mQscreenVar.beginDate & " and " & mQscreenVar.endDate & " inclusive."
        End If

        mQscreenVar.lblResultsText = lblResults.Text
        Return mQscreenVar.lblResultsText
    End Function

    ''' <summary>
    ''' Formats both totals as currency with no decimal places, rounding to whole units, e.g. 1234.5
    ''' becomes 1,235 with the current culture's symbol. Only Adoption and Intake set the label. For
    ''' other milestones it keeps the empty text getRecords gave it, and that text is still saved to
    ''' mQscreenVar.
    ''' </summary>
    Private Function setlblTotalDollarsText()
        Dim foAmount As String = FormatCurrency(m_totalAmounts, 0, TriState.UseDefault, True, True)
        Dim foFee As String = FormatCurrency(m_totalFees, 0, TriState.UseDefault, True, True)

        Select Case mQscreenVar.milestone
            Case "Adoption"
                lblTotalDollars.Text = "There were " & foAmount & " in adoption fees received during this time period"
            Case "Intake"
                lblTotalDollars.Text = "There were " & foAmount & " in surrender amounts received during this time period" & vbCrLf &
                                        "There were " & foFee & " in 'pull' fees paid during this time period"
        End Select

        mQscreenVar.lblTotalDollarsText = lblTotalDollars.Text
        Return mQscreenVar.lblTotalDollarsText
    End Function

    ''' <summary>
    ''' Keyboard handling is delegated to the shared FrmKeyDown, with Close as the only button
    ''' passed.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call FrmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Passes only when a radio button in grpboxActions is checked and the begin date is not after
    ''' the end date. Equal dates are allowed. A checked button restores any pending g_message, or
    ''' clears the message label.
    ''' </summary>
    Private Function ValidData() As Boolean
        grpboxActions.ForeColor = SystemColors.ControlText
        Dim ischecked As Boolean = False
        For Each c As Object In grpboxActions.Controls
            If TypeOf c Is RadioButton Then
                If CType(c, RadioButton).Checked Then
                    ischecked = True
                    If (g_message.Length > 0) Then
                        lblMessage.Text = g_message
                    Else
                        lblMessage.Text = String.Empty
                    End If
                End If
            End If
        Next
        If Not ischecked Then
            lblMessage.Text = "Please select a milestone type"
            Return False
        End If

        If dtpBeginDate.Value > dtpEndDate.Value Then
            lblMessage.Text = "End Date cannot be before Begin Date"
            Return False
        End If

        Return True

    End Function

    Private Sub SetInitialValues()

    End Sub

    Private Function CheckForFormChanges()
        Dim HaveFieldsChanged As Boolean = False

        Return HaveFieldsChanged
    End Function

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        CopySelection()
    End Sub

    ''' <summary>
    ''' Copies the selected cells in the grid's clipboard format. The clipboard can be held by
    ''' another process, which raises ExternalException and gives a retry message instead of an
    ''' error.
    ''' </summary>
    Private Sub CopySelection()
        If Me.dgvMilestones.SelectedCells.Count > 0 Then
            Try
                If Me.dgvMilestones.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    Clipboard.SetDataObject(
                    Me.dgvMilestones.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"

        End If
    End Sub

    ''' <summary>
    ''' Closes at once unless CheckForFormChanges reports changes. In that case Yes saves, No clears
    ''' g_message and closes, and Cancel keeps the form open.
    ''' </summary>
    Private Sub BtnClose_Click_1(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    Call btnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select

        Else
            Me.Close()
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        If ValidData() Then

        End If
    End Sub

    ''' <summary>
    ''' Opens the help page with the shell's default handler. Any failure to launch shows a message
    ''' rather than an error.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://docs.shelterapp.example/User-Guide-V2/querying_animal_milestones.htm")
        Catch ex As System.Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub


    Private Sub dgvMilestones_rowHeaderClicked(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMilestones.RowEnter

    End Sub

    Private Sub TxtboxAnimalName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxAnimalName.TextChanged
        ' The name filter applies only when the bound table has rows to filter.
        If Me.dgvMilestones.DataSource IsNot Nothing AndAlso CType(Me.dgvMilestones.DataSource, DataTable).Rows.Count > 0 Then
            Call gridFilter(TxtboxAnimalName, "animalName", dsRecords, "dtMilestoneQueryRecs", dgvMilestones)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless ValidData passes. Otherwise it clears both labels and totals, turns the
    ''' combo text into a singular animal name, maps the checked radio button to a milestone string
    ''' and passes all four values to getQueryRecords.
    ''' </summary>
    Private Sub getRecords()
        If ValidData() Then
            lblResults.Text = String.Empty
            lblTotalDollars.Text = String.Empty
            m_totalAmounts = 0
            m_totalFees = 0
            Dim mQscreenVar As New cMilestoneQueryScreenVariables

            If CmbboxAnimalTypes.Text = "All" Then
                mQscreenVar.animalPlural = "All"
                mQscreenVar.animalSingular = "All"
            Else
                mQscreenVar.animalPlural = CmbboxAnimalTypes.Text
                ' The plural in row 0 of g_animalTypesArray is looked up to get the singular in
                ' row 1. For example, if (0, i) matches the combo text, then (1, i) is sent to the
                ' query.
                For i = 0 To g_noOfAnimalTypes - 1
                    If mQscreenVar.animalPlural = g_animalTypesArray(0, i) Then
                        mQscreenVar.animalSingular = g_animalTypesArray(1, i)
                        Exit For
                    End If
                Next
            End If
            ' This sentinel value from the types array stops the query and shows an error in the
            ' message label.
            If mQscreenVar.animalSingular = "No Singular Form" Then
                lblMessage.Text = "Error in Animal Type, Could not find Singular Form, Contact ZALRINIX"
                Exit Sub
            End If


            If rbIntakes.Checked Then
                mQscreenVar.milestone = "Intake"
            ElseIf rbAdoption.Checked Then
                mQscreenVar.milestone = "Adoption"
            ElseIf rbAdoptionReturn.Checked Then
                mQscreenVar.milestone = "Adoption Return"
            ElseIf rbFosters.Checked Then
                mQscreenVar.milestone = "Foster"
            ElseIf rbFosterReturns.Checked Then
                mQscreenVar.milestone = "Foster Return"
            ElseIf rbTransfers.Checked Then
                mQscreenVar.milestone = "Transfer"
            ElseIf rbLost.Checked Then
                mQscreenVar.milestone = "Lost"
            ElseIf rbFound.Checked Then
                mQscreenVar.milestone = "Found"
            ElseIf rbReleased.Checked Then
                mQscreenVar.milestone = "Released"
            ElseIf rbDeath.Checked Then
                mQscreenVar.milestone = "Death"
            ElseIf rbReturnsToOwner.Checked Then
                mQscreenVar.milestone = "Returned to Owner"
            ElseIf rbReIntakes.Checked Then
                mQscreenVar.milestone = "ReIntake"
            End If

            ' Taking only the date part makes the range whole days, matching the "inclusive"
            ' wording of the results label.
            mQscreenVar.beginDate = dtpBeginDate.Value.Date
            mQscreenVar.endDate = dtpEndDate.Value.Date
            getQueryRecords(mQscreenVar.milestone, mQscreenVar.animalSingular, mQscreenVar.beginDate, mQscreenVar.endDate)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the old dataset empties the table the grid is still bound to. So when the new query
    ''' returns no rows and Fillgrid is skipped, the grid shows nothing instead of stale rows, and
    ''' the totals come out as zero.
    ''' </summary>
    Private Sub getQueryRecords(s_milestone As String, animalSingular As String, beginDate As Date, endDate As Date)
        dsRecords.Clear()
        dsRecords = animalMilestoneDB.GetRecordsToFulfillQuery("dtMilestoneQueryRecs", s_milestone, animalSingular, beginDate, endDate)
        If Not dsRecords Is Nothing AndAlso dsRecords.Tables("dtMilestoneQueryRecs").Rows.Count > 0 Then
            Fillgrid(dsRecords)
        End If
        Call improveGridAppearanceAndGetTotals()
    End Sub

    ''' <summary>
    ''' Choosing an animal type reruns the query straight away, using the current milestone and
    ''' dates.
    ''' </summary>
    Private Sub CmbboxAnimalTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxAnimalTypes.SelectedIndexChanged
        getRecords()
    End Sub

    ''' <summary>
    ''' Double-clicking a row behaves the same as the Edit button.
    ''' </summary>
    Private Sub dgvMilestones_DoubleClick(sender As Object, e As EventArgs) Handles dgvMilestones.DoubleClick
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Call BtnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs the query, then moves focus to the name box so the user can filter the results straight
    ''' away.
    ''' </summary>
    Private Sub lblGo_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Call getRecords()
        TxtboxAnimalName.Focus()
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row. It stores the row's record, animal and person IDs in
    ''' globals, marks mQscreenVar active so this screen is restored on return, and works out the
    ''' allowable date range for the edit. It then navigates to the intake editor or the general
    ''' milestone detail form, depending on the milestone type in column 6.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_requestingForm = Me.Name
        g_message = String.Empty
        lblMessage.Text = String.Empty

        If dgvMilestones.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a row"
        ElseIf dgvMilestones.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one row"
        Else
            g_mode = "edit"
            If dgvMilestones.SelectedRows.Count = 0 Then
                lblMessage.Text = "Please select a row"
            ElseIf dgvMilestones.SelectedRows.Count > 1 Then
                lblMessage.Text = "Please select only one row"
            Else
                Dim i As Integer = 0
                Dim foRecordID As Long = 0

                g_lastMilestoneRecord = False
                ' These defaults stay in force if the selected record is not found in the animal's
                ' milestone list.
                g_lowerDateAllowable = #1/1/1950#
                g_upperDateAllowable = Today

                For i = 0 To Me.dgvMilestones.RowCount - 1
                    If Me.dgvMilestones.Rows(i).Selected Then
                        g_animalIDs.Clear()
                        g_animalIDs.Add(dgvMilestones.Item(1, i).Value)
                        foRecordID = dgvMilestones.Item(0, i).Value
                        Call animalsDB.setAnimalGlobals()
                        mQscreenVar.active = True

                        ' the following determines the lower and upper date allowables for
                        ' the Milestone Detail/Edit forms
                        Dim ds1 As DataSet
                        ' The bounds come from the records next to the selected one, in the order
                        ' this query returns the animal's milestones. For example, with three
                        ' records and the selected one at index 1, the range is from row 0's date
                        ' to row 2's date. At index 2 it is row 1's date to today. At index 0 it
                        ' is 1/1/1950 to row 1's date, or to today if the animal has only one
                        ' record.
                        ds1 = animalMilestoneDB.GetMilestoneRecsForAnAnimal("dtMilestoneRecsForAnAnimal", CInt(g_animalIDs(0)))
                        Dim animalRecordCount = ds1.Tables("dtMilestoneRecsForAnAnimal").Rows.Count
                        For j = 0 To animalRecordCount - 1
                            If ds1.Tables("dtMilestoneRecsForAnAnimal").Rows(j).Item("ID") = foRecordID Then
                                Select Case j
                                    Case 0
                                        g_lowerDateAllowable = #1/1/1950#
                                        Select Case ds1.Tables("dtMilestoneRecsForAnAnimal").Rows.Count
                                            Case 1
                                                g_upperDateAllowable = Date.Today.Date
                                            Case ds1.Tables("dtMilestoneRecsForAnAnimal").Rows.Count - 1
                                                g_upperDateAllowable = Date.Today.Date
                                            Case Else
                                                g_upperDateAllowable = ds1.Tables("dtMilestoneRecsForAnAnimal").Rows(j + 1).Item("milestoneDate")
                                        End Select

                                    Case ds1.Tables("dtMilestoneRecsForAnAnimal").Rows.Count - 1
                                        g_lowerDateAllowable = ds1.Tables("dtMilestoneRecsForAnAnimal").Rows(j - 1).Item("milestoneDate")
                                        g_upperDateAllowable = Date.Today.Date

                                    Case Else

                                        g_lowerDateAllowable = ds1.Tables("dtMilestoneRecsForAnAnimal").Rows(j - 1).Item("milestoneDate")
                                        g_upperDateAllowable = ds1.Tables("dtMilestoneRecsForAnAnimal").Rows(j + 1).Item("milestoneDate")

                                End Select
                            End If
                        Next

                        ' Column 0 is the milestone record ID and column 2 the person ID, both
                        ' kept hidden by Fillgrid.
                        g_recordID = dgvMilestones.Item(0, i).Value
                        g_peopleIDs.Clear()
                        g_peopleIDs.Add(dgvMilestones.Item(2, i).Value)
                        Exit For
                    End If
                Next
                mQscreenVar.active = True

                ' The loop left with Exit For on the selected row, so i still holds that row's
                ' index here.
                If dgvMilestones.Item(6, i).Value = "Intake" Then
                    g_navChoice = "Frm1EditIntake"
                Else
                    g_navChoice = "Frm1MilestoneDetail"
                End If

                g_milestoneType = dgvMilestones.Item(6, i).Value
                g_requestingForm = Me.Name
                Call forwardNav(g_navChoice)
            End If
        End If

    End Sub

End Class
