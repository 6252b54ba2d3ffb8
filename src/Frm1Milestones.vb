''' <summary>
''' Shows one animal's milestones in a grid and sends the user on to add, edit, delete, attach or
''' get help, passing every choice to other forms through shared globals. Load copies the global
''' animal identification, photo, message and requesting form into the header, fills the grid from
''' animalMilestoneDB, then selects the row whose ID matches g_recordID. Add, edit and attachments
''' set globals such as g_requestingForm, g_navChoice, g_recordID and g_peopleIDs and only then call
''' forwardNav, so those values must be in place before the call. Deleting removes a record, updates
''' the animal record, posts g_message and navigates back before closing.
''' </summary>
Public Class Frm1Milestones

#Region "Form variables"

    ''' <summary>
    ''' Filled from g_requestingForm by SetFormCommonCode, so it is empty until that method has run.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

#End Region
#Region "Form Load, Save and Close Events"

    Private Sub Frm1Milestones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Animal Milestones"
            ' Must run before the Select below, because it is what sets m_requestingForm and shows
            ' g_message.
            SetFormCommonCode()
            ' Any message handed in by another form means data changed, and the flag makes
            ' BtnClose_Click rebuild Frm1Animals when this form closes.
            If g_message.Length > 0 Then
                g_refreshAnimalsForm = True
            End If

            Select Case m_requestingForm
                ' Opened from the adoption or foster form, this screen may only view and edit, so
                ' adding is hidden.
                Case "Frm1Adoption", "Frm1Foster"
                    BtnAddNew.Visible = False
                Case Else

            End Select

            BtnEdit.Enabled = True
            BtnDelete.Enabled = True

            getMilestoneInfo()

            ' A single row is preselected so Edit and Delete work without a click; SelectRows may
            ' then also select the row named by g_recordID.
            If dgvMilestones.Rows.Count = 1 Then
                dgvMilestones.Rows(0).Selected = True
            End If

            SelectRows()
            SetInitialValues()
            BtnClose.Select()

            ' Enter closes the form, since BtnClose is the accept button.
            AcceptButton = BtnClose
            BtnClose.Focus()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Milestones.Frm1Milestones_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim myIcon As New System.Drawing.Icon(My.Resources.myIcon)
        Me.Icon = myIcon
        ' Drops the first four characters of the form name, so "Frm1Milestones" shows as
        ' "Milestones" in the caption.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Key handling is shared with other forms; BtnClose is passed as the form's close target.
    ''' </summary>
    Private Sub Me_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub SetInitialValues()

    End Sub


    Private Function CheckForFormChanges()
        Return False
    End Function

#End Region
#Region "General Methods"

    Private Sub getMilestoneInfo()
        ' When the dataset is Nothing or its table has no rows, Fillgrid is skipped and the grid
        ' stays unbound and empty.
        Dim dsMilestoneRecs As DataSet = animalMilestoneDB.GetSpecificAnimalMilestoneColumns("dtAnimalMilestones")
        If dsMilestoneRecs IsNot Nothing Then
            If dsMilestoneRecs.Tables("dtAnimalMilestones").Rows.Count > 0 Then
                Fillgrid(dsMilestoneRecs)
            End If
        End If

    End Sub

    Private Sub Fillgrid(dsMilestoneRecs)

        ' Header font is set to a bold copy of the default font before binding.
        dgvMilestones.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvMilestones
            .DataSource = dsMilestoneRecs.Tables("dtAnimalMilestones")
        End With

        ' The ID columns are hidden but still bound, so code below reads the milestone ID from
        ' column 0 and the person ID from column 1.
        With dgvMilestones.Columns("milestoneID")
            .Visible = False
        End With
        With dgvMilestones.Columns("peopleID")
            .Visible = False
        End With
        With dgvMilestones.Columns("milestoneDate")
            .Width = 75
            .HeaderText = "Milestone Date"
        End With
        With dgvMilestones.Columns("milestoneType")
            .Width = 100
            .HeaderText = "Milestone"
        End With
        With dgvMilestones.Columns("firstName")
            .Width = 100
            .HeaderText = "First Name"
        End With
        With dgvMilestones.Columns("lastName")
            .Width = 100
            .HeaderText = "Last Name"
        End With
        With dgvMilestones.Columns("notes")
            .Width = 300
            .HeaderText = "Notes"
        End With

        ' Placeholder text is blanked in the bound cells: "System Record" in column 4 and "N/A" in
        ' column 5 become empty strings, so no name shows for those rows.
        For i = 0 To dgvMilestones.Rows.Count - 1
            ' Database nulls are skipped before the string comparison, which would otherwise be
            ' made against DBNull.
            If Not IsDBNull(dgvMilestones.Rows(i).Cells(4).Value) Then
                If dgvMilestones.Rows(i).Cells(4).Value = "System Record" Then
                    dgvMilestones.Rows(i).Cells(4).Value = String.Empty
                End If
            End If
            If Not IsDBNull(dgvMilestones.Rows(i).Cells(5).Value) Then
                If dgvMilestones.Rows(i).Cells(5).Value = "N/A" Then
                    dgvMilestones.Rows(i).Cells(5).Value = String.Empty
                End If
            End If
        Next

    End Sub


    Private Sub SelectRows()
        ' A g_recordID of zero or less means no row to restore; otherwise the first row whose
        ' column 0 equals it is selected, e.g. 17 selects the row holding milestone ID 17.
        If g_recordID > 0 Then
            For c = 0 To dgvMilestones.Rows.Count - 1
                If dgvMilestones.Item(0, c).Value = g_recordID Then
                    dgvMilestones.Rows(c).Selected = True
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Function ValidData() As Boolean

        Return True

    End Function

#End Region

#Region "Buttons"

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        ' The new milestone form receives exactly one animal, the current one, and an empty people
        ' list unless the check below adds one.
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(g_animalID))
        g_peopleIDs.Clear()
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_milestoneMode = "addNew"

        ' The last grid row is treated as the most recent milestone; if it is an Adoption, Foster,
        ' Returned to Owner or Transfer whose person ID in column 1 is not g_IDofSystemRecord,
        ' that person is handed on through g_peopleIDs.
        If dgvMilestones.Rows.Count > 0 Then
            Select Case dgvMilestones.Rows(dgvMilestones.Rows.Count - 1).Cells(3).Value  'most recent milestone
                Case "Adoption", "Foster", "Returned to Owner", "Transfer"
                    If dgvMilestones.Rows(dgvMilestones.Rows.Count - 1).Cells(1).Value = g_IDofSystemRecord Then

                    Else
                        ' g_peopleIDs was cleared above, so this is the only ID the list holds.
                        g_peopleIDs.Add(CStr(dgvMilestones.Rows(dgvMilestones.Rows.Count - 1).Cells(1).Value))
                    End If
                Case Else
            End Select
        End If

        ' The caller's name and target are stored globally before forwardNav, which navigates by
        ' g_navChoice.
        g_requestingForm = Me.Name
        g_navChoice = "Frm1NewMilestone"
        forwardNav(g_navChoice)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        g_message = String.Empty

        ' The form closes first; the refresh below then runs only when a message arrived on load.
        Close()

        If g_refreshAnimalsForm = True Then
            ' The first open form named Frm1Animals is closed and reopened through backNav with
            ' g_populationControl set, so it is rebuilt with fresh data.
            For Each frm In My.Application.OpenForms
                If frm.Name = "Frm1Animals" Then
                    frm.Close()
                    g_populationControl = True
                    g_toForm = "Frm1Animals"
                    backNav(g_toForm)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        ' ValidData returns True in every case.
        If ValidData() Then

        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty

        ' With exactly two rows, assumed to be birth and intake, nothing may be deleted.
        If dgvMilestones.Rows.Count = 2 Then
            lblMessage.Text = "You may not delete birth or intake milestones"
            Exit Sub
        End If


        If dgvMilestones.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a milestone"
            Exit Sub
        End If

        ' Only the first selected row is checked: a "Note" may be deleted from any position, any
        ' other type only from the last row, e.g. with four rows, selecting row index 2 gives the
        ' message and index 3 passes.
        For i = 0 To dgvMilestones.Rows.Count - 1
            If dgvMilestones.Rows(i).Selected = True Then
                If dgvMilestones.Item(3, i).Value = "Note" Then
                    Exit For
                Else
                    Dim y As Integer = dgvMilestones.Rows.Count - 1
                    If dgvMilestones.Rows(i).Selected = True Then
                        If i = dgvMilestones.Rows.Count - 1 Then
                        Else
                            lblMessage.Text = "You can only delete the last milestone"
                            Exit Sub
                        End If
                    End If
                End If

            End If
        Next

        ' The delete acts on the first selected row only, after an OK/Cancel confirmation naming
        ' its milestone type.
        For i = 0 To dgvMilestones.Rows.Count - 1
            If dgvMilestones.Rows(i).Selected = True Then
                g_recordID = dgvMilestones.Item(0, i).Value
                Dim Success As Boolean = True

                Select Case MessageBox.Show("Delete this " & dgvMilestones.Item(3, i).Value & "?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    Case Windows.Forms.DialogResult.OK
                        Success = animalMilestoneDB.DeleteAnimalMilestone(g_recordID)
                        If Success.Equals(False) Then
                            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                        ' After the milestone row is removed the animal record is updated; a
                        ' failure at either step shows an error and leaves the form open without
                        ' navigating.
                        Success = animalMilestoneDB.updateAnimalRecordAfterCUDMilestone()
                        If Success.Equals(False) Then
                            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                    Case Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select

                ' The message is left for whichever form opens next; when this form loads with a
                ' nonempty g_message it flags Frm1Animals for refresh.
                g_message = "Milestone Deleted"
                backwardNav()
                Close()
                Exit For
            End If
        Next

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Failure to open the help page only shows a notice.
        Try
            Process.Start("https://docs.example/User-Guide-V2/adding_managing_animal_milestones.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Records the last row's ID in g_lastMilestoneID and returns True when the first selected row
    ''' has that ID; with no selection, selectID stays 0, so the result is True only if the last ID
    ''' is also 0.
    ''' </summary>
    Private Function determineLastMilestone()
        Dim selectID As Long = 0
        g_lastMilestoneID = dgvMilestones.Item(0, dgvMilestones.Rows.Count - 1).Value  'last
        For i = 0 To dgvMilestones.Rows.Count - 1
            If dgvMilestones.Rows(i).Selected = True Then
                selectID = CType(dgvMilestones.Item(0, i).Value, Long)
                Exit For
            End If
        Next
        If g_lastMilestoneID = selectID Then
            Return True
        End If
        Return False
    End Function

    Private Sub dgvMilestones_DoubleClick(sender As Object, e As EventArgs) Handles dgvMilestones.DoubleClick
        ' A double-click on the grid behaves the same as pressing Edit.
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim selectionCount As Integer = Me.dgvMilestones.SelectedRows.Count
        ' Edit needs exactly one selected row; zero or several only set a message.
        Select Case selectionCount
            Case 0
                lblMessage.Text = "Please select a milestone"
            Case 1
                g_mode = "edit"
                g_requestingForm = Me.Name
                g_peopleIDs.Clear()
                g_message = String.Empty
                ' Reset before the search, so the flag is True only when the selected row is the
                ' grid's last one.
                g_lastMilestoneRecord = False

                If dgvMilestones.SelectedRows.Count = 0 Then
                    lblMessage.Text = "Please select a milestone"
                Else
                    Dim i As Integer
                    For i = 0 To dgvMilestones.RowCount - 1
                        If dgvMilestones.Rows(i).Selected = True Then
                            g_milestoneType = dgvMilestones.Item(3, i).Value
                            g_recordID = dgvMilestones.Item(0, i).Value
                            g_peopleIDs.Clear()
                            ' The person ID from column 1 replaces anything already in
                            ' g_peopleIDs, so the detail form receives exactly one person.
                            g_peopleIDs.Add(CStr(dgvMilestones.Item(1, i).Value))
                            If i = dgvMilestones.RowCount - 1 Then
                                g_lastMilestoneRecord = True
                            End If
                            Exit For
                        End If

                    Next
                    ' Intake milestones have their own edit form; each branch clears its screen's
                    ' active flag before navigating.
                    If g_milestoneType = "Intake" Then
                        cIntakeScreenVariables.active = False
                        lblMessage.Text = String.Empty
                        cIntakeScreenVariables.active = False
                        g_requestingForm = Me.Name
                        g_navChoice = "Frm1EditIntake"
                        forwardNav(g_navChoice)
                    Else
                        lblMessage.Text = String.Empty
                        cMilestoneScreenVariables.active = False
                        g_requestingForm = Me.Name
                        g_navChoice = "Frm1MilestoneDetail"
                        forwardNav(g_navChoice)
                    End If

                    g_requestingForm = Me.Name

                End If

            Case Is > 1
                lblMessage.Text = "You may select only one milestone"
            Case Else

        End Select

    End Sub

    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty

        If dgvMilestones.Rows.Count = 2 Then
            lblMessage.Text = "You may not delete birth or intake milestones"
            Exit Sub
        End If


        ' Same rules and order as BtnDelete_Click: the two-row guard, then a selection, then the
        ' last-row rule for non-Note types.
        If dgvMilestones.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a milestone"
            Exit Sub
        End If

        For i = 0 To dgvMilestones.Rows.Count - 1
            If dgvMilestones.Rows(i).Selected = True Then
                If dgvMilestones.Item(3, i).Value = "Note" Then
                    Exit For
                Else
                    Dim y As Integer = dgvMilestones.Rows.Count - 1
                    If dgvMilestones.Rows(i).Selected = True Then
                        If i = dgvMilestones.Rows.Count - 1 Then
                        Else
                            lblMessage.Text = "You can only delete the last milestone"
                            Exit Sub
                        End If
                    End If
                End If

            End If
        Next

        For i = 0 To dgvMilestones.Rows.Count - 1
            If dgvMilestones.Rows(i).Selected = True Then
                g_recordID = dgvMilestones.Item(0, i).Value
                Dim Success As Boolean = True

                Select Case MessageBox.Show("Delete this " & dgvMilestones.Item(3, i).Value & "?", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    Case Windows.Forms.DialogResult.OK
                        Success = animalMilestoneDB.DeleteAnimalMilestone(g_recordID)
                        If Success.Equals(False) Then
                            MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                        Success = animalMilestoneDB.updateAnimalRecordAfterCUDMilestone()
                        If Success.Equals(False) Then
                            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                    Case Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select

                g_message = "Milestone Deleted"
                ' g_requestingForm is set here so that backwardNav knows which form it is leaving.
                g_requestingForm = Me.Name
                backwardNav()
                Close()
                Exit For
            End If
        Next

    End Sub

    Private Sub BtnAttachments_Click(sender As Object, e As EventArgs) Handles BtnAttachments.Click
        ' The attachments form is told the attachments belong to an animal; no record ID is set
        ' here.
        g_artifactEntity = "Animal"
        g_navChoice = "Frm1Attachments"
        forwardNav(g_navChoice)
    End Sub

#End Region

End Class
