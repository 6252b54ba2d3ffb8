' Lets the user pick people (PCOs) from a grid to connect to the current event, and hands the
' choice to other forms through shared g_ globals. On load the header is copied from those
' globals, the people table is loaded and bound, and any IDs already in g_peopleIDs are
' reselected. Each action first calls PopulatePeopleIds, which records only the first selected
' row. It then sets g_requestingForm, a mode and g_navChoice before calling forwardNav. Typing in
' the last-name box filters the grid, and double-clicking a row acts like Edit.
Option Explicit On
Option Infer On


Public Class Frm1EventPersonnel
    ''' <summary>
    ''' Holds the "dtPeople" table that the grid is bound to. GetThePeopleList replaces it on each
    ''' load.
    ''' </summary>
    Private dsPeople As New DataSet
    ''' <summary>
    ''' Label of the last action chosen. It is written here but never read.
    ''' </summary>
    Private m_choice As String = String.Empty
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' First name of the row PopulatePeopleIds picked, used in the delete prompt and the result
    ''' message.
    ''' </summary>
    Private m_firstName As String = String.Empty

    ''' <summary>
    ''' The order matters: globals and layout come first, then the grid is filled, and only then can
    ''' SelectRows find rows to mark. Focus ends on BtnClose, and AcceptButton makes Enter close the
    ''' form.
    ''' </summary>
    Private Sub Frm1EventPersonnel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Connect PCOs to Event"
            SetFormCommonCode()
            GetThePeopleList()
            SelectRows()
            TxtboxLastName.Select()
            BtnClose.Select()
            BtnClose.Focus()
            AcceptButton = BtnClose

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1EventPersonnel.Frm1EventPersonnel_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_eventIdentification
        picboxPhoto.Image = g_eventPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim Ic As New Icon(myIcon)
        Me.Icon = Ic

        ' Drops the first four characters of the form name, so "Frm1EventPersonnel" becomes
        ' "EventPersonnel" in the title bar. A name shorter than four characters would throw
        ' ArgumentOutOfRangeException.
        Dim tmpName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName + " - " + myAppVersion + " - " + tmpName
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)

    End Sub

    Private Sub GetThePeopleList()
        ' Old rows and columns are cleared so Fillgrid rebuilds the column set from scratch rather
        ' than adding to it.
        If dsPeople IsNot Nothing Then
            dsPeople.Clear()
            DgvPeople.Columns.Clear()
        End If

        dsPeople = eventsDB.GetThePeopleList("dtPeople")
        If dsPeople IsNot Nothing Then
            ' With zero rows Fillgrid is skipped, so the grid shows no columns.
            If (dsPeople.Tables("dtPeople").Rows.Count > 0) Then
                Fillgrid()

            End If
        End If
        TxtboxLastName.Focus()
    End Sub


    ''' <summary>
    ''' Compares each stored ID with cell 0 (the hidden ID column) of every row. This is a nested
    ''' scan, so 3 IDs over 200 rows make 600 comparisons. Afterwards the grid scrolls to the first
    ''' selected row in grid order.
    ''' </summary>
    Private Sub SelectRows()
        If g_peopleIDs.Count > 0 Then
            For i As Integer = 0 To g_peopleIDs.Count - 1
                For j As Integer = 0 To DgvPeople.RowCount - 1
                    If g_peopleIDs(i) = DgvPeople.Rows(j).Cells(0).Value Then
                        DgvPeople.Rows(j).Selected = True
                    End If
                Next
            Next

            For k As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(k).Selected = True Then
                    DgvPeople.FirstDisplayedScrollingRowIndex = k
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Each column is looked up by name. If the table lacks one, the lookup returns Nothing and the
    ''' With block throws.
    ''' </summary>
    Private Sub Fillgrid()
        DgvPeople.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With DgvPeople
            .DataSource = dsPeople.Tables("dtPeople")

        End With
        With DgvPeople.Columns("ID")
            .Visible = False

        End With
        With DgvPeople.Columns("lastName")
            .Width = 85
            .HeaderText = "Last Name"
        End With
        With DgvPeople.Columns("firstName")
            .Width = 85
            .HeaderText = "First Name"
        End With
        With DgvPeople.Columns("street")
            .Width = 110
            .HeaderText = "Street"
        End With
        With DgvPeople.Columns("street2")
            .Width = 110
            .HeaderText = "Street2"
        End With
        With DgvPeople.Columns("city")
            .Width = 75
            .HeaderText = "City"
        End With
        With DgvPeople.Columns("state")
            .Width = 40
            .HeaderText = "State"
        End With
        With DgvPeople.Columns("zip")
            .Width = 75
            .HeaderText = "Zip"
        End With
        With DgvPeople.Columns("phone")
            .Width = 75
            .HeaderText = "Phone"
        End With
        With DgvPeople.Columns("email")
            .Width = 75
            .HeaderText = "Email"
        End With
        ' Removes any check column left from an earlier fill, so repeated loads don't stack
        ' duplicate columns.
        If DgvPeople.Columns("chk") IsNot Nothing Then
            If DgvPeople.Columns("chk").Name = "chk" Then
                DgvPeople.Columns.Remove("chk")
            End If
        End If

        ' The check column takes its values from mailList through DataPropertyName and is appended
        ' after the generated columns. Name and header are set on the same object after Add, which
        ' still updates the grid.
        Dim chk As New DataGridViewCheckBoxColumn()
        chk.DataPropertyName = "mailList"
        DgvPeople.Columns.Add(chk)
        chk.HeaderText = "Mail List"
        chk.Name = "chk"
        chk.Width = 75


        With DgvPeople.Columns("notes")
            .Width = 75
            .HeaderText = "Notes"
        End With

        'mailList data
        With DgvPeople.Columns("mailList")
            ' The raw mailList column is hidden because the check column above already shows its
            ' values.
            .Visible = False
            .HeaderText = "Mail List"
        End With

    End Sub

    Private Sub TxtboxLastName_TextChanged(sender As Object, e As EventArgs) Handles TxtboxLastName.TextChanged
        ' Runs on every keystroke and filters the dtPeople rows by lastName.
        gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only BtnClose is passed to the shared key handler; every other button slot is Nothing.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Clears the message, then opens the user guide with the system's default handler. Any
        ' failure to launch it shows a notice instead of throwing.
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/adding_and_managing_event_records.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Starts the person form in "addNew" mode without reading the grid selection, and leaves
        ' this form open.
        g_requestingForm = Me.Name
        m_choice = "Add New PCO"
        g_peopleMode = "addNew"
        g_navChoice = "Frm1Person"
        Call forwardNav(g_navChoice)
    End Sub

    ''' <summary>
    ''' Scans rows by index and stops at the first selected one, so at most one ID and one name are
    ''' stored. Cells are read by position: 0 is the ID, 1 goes to g_peopleNames, and 2 to
    ''' m_firstName.
    ''' </summary>
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()

        If DgvPeople.RowCount > 0 Then
            For i As Integer = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected = True Then
                    g_peopleIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                    m_firstName = DgvPeople.Rows(i).Cells(2).Value
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reports failure as False instead of throwing. File.Delete does not throw for a missing file,
    ''' so a missing file counts as success.
    ''' </summary>
    Private Function DeleteImageFile(imagePath As String) As Boolean
        Try
            System.IO.File.Delete(imagePath)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Return
        End If
        g_peopleMode = "edit"
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' g_rowNumbers is cleared after the IDs are rebuilt. The person form opens in edit mode
        ' only when exactly one ID was recorded.
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If (g_peopleIDs.Count = 0) Then
            lblMessage.Text = "Please select a PCO"
        ElseIf (g_peopleIDs.Count = 1) Then
            g_requestingForm = Me.Name
            cPeople.getPersonalInfo()
            lblMessage.Text = String.Empty
            g_navChoice = "Frm1Person"
            Call forwardNav(g_navChoice)
        Else
            lblMessage.Text = "You may only select one PCO"
        End If

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If DgvPeople.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a PCO"
            Return
        End If

        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulatePeopleIds()
        ' checkForAssociatedPeopleRecords sets g_associatedRecordsExist. If it is True, the direct
        ' delete is skipped and the user is sent to Frm1DeletePerson.
        checkForAssociatedPeopleRecords()
        If g_associatedRecordsExist = False Then
            'no associated event record exist
            Select Case MessageBox.Show("Confirm Deletion of" + vbCrLf + g_peopleNames(0) + ", " + m_firstName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.OK
                    'Delete the thumbnail image from the pictures folder
                    Dim thumbnailPath As String = String.Empty
                    Dim local_dsArtifacts As DataSet
                    ' Artifacts are looked up with entity "Person" and the person's ID.
                    local_dsArtifacts = artifactsDB.GetArtifactsByIDAndEntity("dtArtifacts", "Person", g_peopleIDs(0))
                    If local_dsArtifacts IsNot Nothing Then
                        If local_dsArtifacts.Tables("dtArtifacts").Rows.Count > 0 Then
                            ' The thumbnail is held in the row's imageThumbnail BLOB, not in a file
                            ' on disk, so no path is read here: DeleteArtifactByPeopleId removes it.
                        End If
                    End If

                    'Delete the artifact records with the person id in the entity_id field with entity of 'Person'
                    Dim retArt As Boolean = artifactsDB.DeleteArtifactByPeopleId(g_peopleIDs(0))

                    ' If a path is set and the file can't be removed, the method returns early.
                    ' The person record is kept and the form stays open.
                    If Not String.IsNullOrEmpty(thumbnailPath) Then
                        retArt = DeleteImageFile(thumbnailPath)
                        If retArt = False Then
                            MessageBox.Show("Error occurred deleting the larger image", "Error", MessageBoxButtons.OK)
                            Return
                        End If
                    End If


                    ' After the artifacts, the person record is deleted. The shared selection
                    ' state is then cleared, so the previous form doesn't reuse a deleted ID, and
                    ' backwardNav runs before this form closes.
                    DeletePerson()
                    g_message = m_firstName + " " + g_peopleNames(0) + " Deleted"
                    g_rowNumbers.Clear()
                    g_peopleIDs.Clear()
                    g_objectIdentification = String.Empty
                    backwardNav()
                    Me.Close()
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    backwardNav()
                    Me.Close()
                ' Cancel leaves the form open with the selection unchanged.
                Case Windows.Forms.DialogResult.Cancel
                    Return
            End Select
        Else
            g_requestingForm = Me.Name
            g_navChoice = "Frm1DeletePerson"
            Call forwardNav(g_navChoice)
            Me.Close()
        End If

    End Sub

    Private Sub CmbboxNav_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbboxNav.SelectedIndexChanged
        ' PreNav runs first so g_peopleIDs reflects the current grid selection before any case
        ' checks it. An item matching no case does nothing after that reset.
        Call PreNav()

        m_choice = CmbboxNav.SelectedItem

        Select Case m_choice
            ' Each role case needs exactly one recorded ID. It then sets g_eventRole and g_mode
            ' "addNew" before opening the matching event form.
            Case "Record Donation*"
                If g_peopleIDs.Count = 0 Then
                    lblMessage.Text = "Please select a PCO"
                    Return
                ElseIf g_peopleIDs.Count = 1 Then
                    cPeople.getPersonalInfo()
                Else
                    lblMessage.Text = "You may select only one PCO"
                    Return
                End If
                g_eventRole = "Donor"
                g_mode = "addNew"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1EventDonation"
                Call forwardNav(g_navChoice)
            Case "Make Attendee/Participant*"
                If g_peopleIDs.Count = 0 Then
                    lblMessage.Text = "Please select a PCO"
                    Return
                ElseIf g_peopleIDs.Count = 1 Then
                    cPeople.getPersonalInfo()
                Else
                    lblMessage.Text = "You may select only one PCO"
                    Return
                End If
                g_eventRole = "Attendee"
                g_mode = "addNew"
                g_requestingForm = Me.Name
                g_navChoice = "Frm1EventAttendee"
                Call forwardNav(g_navChoice)
            Case "Other Contributor*"
                If g_peopleIDs.Count = 0 Then
                    lblMessage.Text = "Please select a PCO"
                    Return
                ElseIf g_peopleIDs.Count = 1 Then
                    cPeople.getPersonalInfo()
                Else
                    lblMessage.Text = "You may select only one PCO"
                    Return
                End If
                g_eventRole = "Other"
                g_mode = "addNew"
                lblMessage.Text = String.Empty
                g_requestingForm = Me.Name
                g_navChoice = "Frm1EventOther"
                Call forwardNav(g_navChoice)
            ' Unlike the role cases, history sets g_peopleMode "view" and leaves g_eventRole
            ' untouched.
            Case "PCO History*"
                If g_peopleIDs.Count = 0 Then
                    lblMessage.Text = "Please select a PCO"
                    Return
                ElseIf g_peopleIDs.Count = 1 Then
                    g_peopleMode = "view"
                    cPeople.getPersonalInfo()
                    g_requestingForm = Me.Name
                    g_navChoice = "Frm1History"
                    Call forwardNav(g_navChoice)
                Else
                    lblMessage.Text = "You may only select one PCO"
                    Return
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Shared reset before navigation: clears messages, records the first selected row, and empties
    ''' g_rowNumbers.
    ''' </summary>
    Private Sub PreNav()
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulatePeopleIds()
        g_rowNumbers.Clear()
    End Sub

    Private Sub DgvPeople_DoubleClick(sender As Object, e As EventArgs) Handles DgvPeople.DoubleClick
        ' Reuses the Edit handler, including its empty-selection and single-selection checks.
        BtnEdit_Click(sender, e)
    End Sub
End Class
