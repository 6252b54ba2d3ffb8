Imports System.Windows.Forms.ListBox
Imports System.Windows.Forms.DataGridView
Imports System.Text.RegularExpressions
''' <summary>
''' Detail screen for one existing milestone, picked by g_recordID; its type comes from
''' g_milestoneType and decides which controls show.
''' </summary>
Public Class Frm1MilestoneDetail
    Private m_choice As String = String.Empty
    ''' <summary>
    ''' Stays an empty DataSet for types that hide the grid; the last-name filter reads it.
    ''' </summary>
    Private dsPeople As New DataSet
    ''' <summary>
    ''' Captured at load, before BtnEdit_Click_1 overwrites g_requestingForm with this form's name;
    ''' shared, so it is kept when the person screen reopens this form.
    ''' </summary>
    Shared m_requestingForm As String = String.Empty
    Dim m_initialPerson As Integer = 0
    ''' <summary>
    ''' Placeholder only; SetInitialValues replaces it at the end of load.
    ''' </summary>
    Dim m_initialDate As Date = "1900-01-01"
    Dim m_initialAmount As String = String.Empty
    Dim m_initialNotes As String = String.Empty
    Dim m_initialActualBirthdate As Boolean = False

    Private Sub Frm1MilestoneDetail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = g_milestoneType
            SetFormCommonCode()

            ' Types without a person hide the grid and never load it, so it has no rows, and no
            ' person is compared for changes.
            Select Case g_milestoneType
                Case "Death", "Lost", "Found", "Note", "Released", "Birth"
                    TxtboxAmount.Visible = False
                    lblAmount.Visible = False
                    lblLastName.Visible = False
                    TxtboxLastName.Visible = False
                    DgvPeople.Visible = False
                    BtnEdit.Visible = False
                Case Else
                    GetThePeopleGrid()
            End Select

            Select Case g_milestoneType
                Case "Birth"
                    grpboxBirthDate.Visible = True
                Case Else
                    grpboxBirthDate.Visible = False

            End Select

            ' The grid is disabled for return types, and enableControls does not enable it again
            ' for them, so their person cannot be changed here.
            Select Case g_milestoneType
                Case "Adoption Return", "Foster Return"
                    DgvPeople.Enabled = False
            End Select

            ' Set before GetInfo assigns the stored date. The picker rejects a value past MaxDate,
            ' and such an error ends in the load handler's Catch.
            Me.dtpDate.MaxDate = Today.Date

            GetInfo()

            Select Case g_milestoneType
                Case "Transfer"
                    lblDate.Text = "Date of Transfer*"
                Case "Intake"
                    lblDate.Text = "Date of Intake*"
                Case "Death"
                    lblDate.Text = "Date of Death*"
                Case "Lost"
                    lblDate.Text = "Date of Loss*"
                Case "Found"
                    lblDate.Text = "Date Found*"
                Case "Note"
                    lblDate.Text = "Note Date*"
                Case "Released"
                    lblDate.Text = "Release Date*"
                Case "Birth"
                    lblDate.Text = "Date of Birth*"
                Case Else
                    lblDate.Text = g_milestoneType & " Date*"
            End Select

            Select Case g_mode
                Case "edit"
                    'setting focus in edit mode to Save button
                    'this prevents enter key entry from modifying
                    'the PCO ID field which can result in unintended modifications
                    enableControls()
                    BtnSave.Focus()
                    ' Replaces the BtnClose accept button set in SetFormCommonCode.
                    Me.AcceptButton = BtnSave   'sets enter/return key to save button in edit mode
            End Select

            'when the user has entered data and clicks specific
            'buttons we want to remind the user of unsaved data
            SetInitialValues()
            dtpDate.Select()

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1MilestoneDetail.Frm1MilestoneDetail_Load: " &
                           ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    ''' <summary>
    ''' Must run before GetInfo, which reads g_formWidth to place the title.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        ' Enter closes the form unless edit mode later makes Save the accept button.
        Me.AcceptButton = BtnClose
        If g_requestingForm <> Me.Name Then m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        'set icon
        Dim formIcon As New Icon(myIcon)
        Me.Icon = formIcon

        'derive screen name and set it to custom text property
        'output is of the format Frm1### -- need --> ### so remove first 4 chars
        Dim myScreen As String = Me.Name.Remove(0, 4)

        Me.Text = myAppName & " - " & myAppVersion & " - " & myScreen
        'get the label to determine x coordinate and
        'set the y coordinate and then center the lable 
        'given the X and Y coordinate
        'the ref keyword is necessary
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        'setControlsOne is in CommonHelper
        'populates various drop downs and grids
        setControlsOne(Me)
    End Sub
    Private Sub GetThePeopleGrid()
        ' With no rows the grid is left unbound and the column setup is skipped.
        dsPeople = peopleDB.GetPeople("dtPeople")
        If dsPeople.Tables("dtPeople").Rows.Count > 0 Then
            Fillgrid(dsPeople)
        End If
    End Sub
    ''' <summary>
    ''' Each named column must exist in dtPeople. The hidden ID column must stay first, because
    ''' selection and change checks read cell 0 as the person ID.
    ''' </summary>
    Private Sub Fillgrid(dsPeople)
        'fill the data grid view with the records
        With Me.DgvPeople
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
    End Sub
    'The sel rows works on the primary key of the screen not the recordID
    Private Sub SelectRows()
        Dim i As Integer
        For i = 0 To DgvPeople.RowCount - 1
            If DgvPeople.Item(0, i).Value = g_peopleIDs.Item(0) Then
                DgvPeople.Rows(i).Selected = True
                Exit For
            End If
        Next i
        For i = 0 To DgvPeople.RowCount - 1
            If DgvPeople.Rows(i).Selected Then
                DgvPeople.FirstDisplayedScrollingRowIndex = i
                Exit For   'only want to scroll to the first selected row
            End If
        Next i
    End Sub
    Private Sub GetInfo()
        Dim dsSingleAnimalMilestone As DataSet = animalMilestoneDB.GetSingleAnimalMilestone("dtAnimalMilestoneRec", g_recordID)
        Dim currency As String = ""
        If Not dsSingleAnimalMilestone Is Nothing AndAlso dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows.Count > 0 Then
            If Not IsDBNull(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("amount")) Then
                'if the user has entered a decimal amount and saved during run time
                'the value will  be in the database as a decimal value in an object
                'anytime we query from the database, the value is then in string type format with a dollar sign
                'thus here we are checking if the value is a number type.  If this scenario
                'is true the value is a decimal in an object we can convert to decimal and which
                'we can format
                If dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("amount").ToString.StartsWith("$") Then
                    'this scenario will occur when a new animalMilestone record is created
                    '  then navigate away from the page and then comeback to the page.
                    'when new, the value is set to "0.00" and if not modified, the string is saved
                    '  during the add new add processing
                    currency = dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("amount").ToString.Remove(0, 1)

                Else
                    'this scenario occurs when the user has saved the record during runtime
                    currency = Convert.ToDecimal(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("amount")).ToString(" 0.00;-0.00")
                End If
            Else
                ' A null amount is treated as zero so the check below leaves the box empty.
                currency = "0"
            End If
            ' Zero, whether stored or from a null amount, shows as an empty box. Otherwise a whole
            ' amount loses ".00": " 12.00" shows as " 12", while " 12.50" stays as it is.
            If CDbl(currency) = 0 Then
                TxtboxAmount.Text = String.Empty
            Else
                TxtboxAmount.Text = IIf((Not String.IsNullOrEmpty(currency) AndAlso currency.EndsWith(".00")), currency.Replace(".00", ""), currency)
            End If
        End If
        If IsDBNull(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("notes")) Then
            TxtboxNotes.Text = String.Empty
        Else
            TxtboxNotes.Text = dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("notes")
        End If
        If IsDBNull(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("actualBirthDate")) Then
            Me.rbActualBirthDate.Checked = False
            Me.rbApproxBirthDate.Checked = True
        Else
            ' The stored value is compared loosely to True; any non-null value other than True
            ' selects the approximate option.
            If dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("actualBirthDate") = True Then
                Me.rbActualBirthDate.Checked = True
            Else
                Me.rbApproxBirthDate.Checked = True
            End If
        End If
        Me.dtpDate.Value = dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("milestoneDate")
        lblTitle.Text = g_milestoneType
        'get the label to determine x coordinate and
        'set the y coordinate and then center the lable 
        'given the X and Y coordinate
        Dim lblWidth As Integer = lblTitle.Size.Width
        lblTitle.Location = New Point(lblTitle.Location.X, g_formWidth / 2 - lblWidth / 2)
        lblTitle.Location = New Point(lblTitle.Location.Y, 23)
        If IsDBNull(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("personID")) Then
        Else
            ' The system record ID stands for "no person", so no row is selected for it.
            If dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("personID") <> g_IDofSystemRecord Then
                ' populate the  grid
                g_peopleIDs.Clear()
                g_peopleIDs.Add(dsSingleAnimalMilestone.Tables("dtAnimalMilestoneRec").Rows(0)("personID"))
                SelectRows()
            End If
        End If
        ' A non-empty path replaces the g_animalPhoto image set at load.
        If Not String.IsNullOrEmpty(g_imagePath) Then
            picboxPhoto.ImageLocation = g_imagePath
        End If
    End Sub
    Private Sub disableControls()
        dtpDate.Enabled = False
        TxtboxNotes.Enabled = False
        TxtboxAmount.Enabled = False
        DgvPeople.Enabled = False
        TxtboxLastName.Enabled = False
        grpboxBirthDate.Enabled = False
    End Sub
    Public Sub enableControls()
        dtpDate.Enabled = True
        TxtboxNotes.Enabled = True
        ' The amount box starts disabled in the designer and is enabled only here.
        TxtboxAmount.Enabled = True
        ' Only these three types enable the person grid and name filter, and only Birth enables
        ' the exact/approximate choice.
        Select Case g_milestoneType
            Case "Adoption", "Foster", "Returned to Owner"
                DgvPeople.Enabled = True
                TxtboxLastName.Enabled = True
            Case "Birth"
                grpboxBirthDate.Enabled = True
            Case Else

        End Select
    End Sub
    Private Sub Me_KeyDown(sender As Object,
                           e As System.Windows.Forms.KeyEventArgs) _
                           Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub
    ''' <summary>
    ''' The sequencing check runs first, so a date problem is reported before amount or notes
    ''' problems, and its reason is taken from g_message.
    ''' </summary>
    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        g_animalID = g_animalIDs.Item(0)
        Dim addEditUpdate As String = "U"
        Dim milestoneType As String = g_milestoneType
        Dim milestoneDate As Date = dtpDate.Value.Date
        If Not animalMilestoneDB.validateSequencing(addEditUpdate, milestoneDate, milestoneType) Then
            lblMessage.Text = g_message
            dtpDate.Focus()
            Return False
        End If
        'amount can be blank (amount is set back to zero)
        If Not TxtboxAmount.Text.Trim.Length = 0 Then
            If Not IsNumeric(TxtboxAmount.Text) Then
                lblMessage.Text = "Invalid Amount"
                TxtboxAmount.Focus()
                Return False
            End If
        End If
        ' Whitespace-only notes count as blank. Notes are required only for Note and Adoption
        ' Return.
        If TxtboxNotes.Text.Trim.Length = 0 Then
            Select Case milestoneType
                Case "Note"
                    lblMessage.Text = "Notes cannot be blank"
                    TxtboxNotes.Focus()
                    Return False
                Case "Adoption Return"
                    lblMessage.Text = "You must say why this animal was returned"
                    TxtboxNotes.Focus()
                    Return False
            End Select
        End If

        Return True
    End Function
    Private Sub SetInitialValues()
        'this sub is called when form load completes
        'it stores the initial values so that, if the current value
        'is different from the value when the form loaded,
        'we can warn the user about unsaved data
        m_initialDate = dtpDate.Value.Date
        m_initialAmount = TxtboxAmount.Text.Trim
        m_initialNotes = TxtboxNotes.Text.Trim
        ' Only ever set to True; the field's False default covers the other case because this runs
        ' once per load.
        If rbActualBirthDate.Checked Then
            m_initialActualBirthdate = True
        End If
        ' If no row is selected, m_initialPerson stays 0. The change check then finds no selected
        ' row, so no person change is reported. Visible is False for every control while the form
        ' loads, so the rows decide here.
        If DgvPeople.Rows.Count > 0 Then
            For i = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(i).Selected Then
                    m_initialPerson = DgvPeople.Item(0, i).Value
                    Exit For   'only want to process at most the first selected row
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Returns True at the first difference. Text is compared trimmed, so whitespace-only edits do
    ''' not count, and dates are compared without their time part.
    ''' </summary>
    Private Function CheckForFormChanges()
        'here we want to see if the user has made any entries that
        'haven't been saved.
        'this function is usually called when the
        'user is trying to navigate away from data 
        'entry.  The current control contents are compared
        'with the values stored by SetInitialValues
        If m_initialDate <> dtpDate.Value.Date Then
            Return True
        End If
        Dim currentActualBirthdate As Boolean = False
        If rbActualBirthDate.Checked = True Then
            currentActualBirthdate = True
        End If
        If m_initialActualBirthdate <> currentActualBirthdate Then
            Return True
        End If
        If m_initialAmount <> TxtboxAmount.Text.Trim Then
            Return True
        End If
        If m_initialNotes <> TxtboxNotes.Text.Trim Then
            Return True
        End If
        If DgvPeople.Visible Then
            For i = 0 To DgvPeople.Rows.Count - 1
                If DgvPeople.Rows(i).Selected Then
                    If DgvPeople.Item(0, i).Value <> m_initialPerson Then
                        Return True
                    End If
                End If
            Next i
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the first entry of g_peopleIDs, so person-bearing types need a selected row.
    ''' g_peopleNames and g_rowNumbers are appended to here, not cleared.
    ''' </summary>
    Private Function getPersonIDForRecord()
        g_peopleIDs.Clear()
        'the ID for these milestones is the system record ID
        Select Case g_milestoneType
            Case "Birth", "Death", "Note", "Lost", "Released", "Found"
                g_peopleIDs.Add(g_IDofSystemRecord)
            Case "Intake", "Adoption", "Adoption Return", "Foster", "Foster Return", "Returned to Owner", "ReIntake", "Transfer"
                'use the first selected person
                For i = 0 To DgvPeople.RowCount - 1
                    If DgvPeople.Rows(i).Selected Then
                        g_peopleIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                        g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                        g_rowNumbers.Add(i)
                        Exit For
                    End If
                Next i
            Case Else
        End Select
        ' With no row selected the milestone keeps its stored person.
        If g_peopleIDs.Count = 0 Then g_peopleIDs.Add(animalMilestoneDB.GetSingleAnimalMilestone("dtAnimalMilestoneRec", g_recordID).Tables("dtAnimalMilestoneRec").Rows(0)("personID"))
        Return g_peopleIDs.Item(0)
    End Function
    Private Sub TxtboxLastName_TextChanged(sender As Object, e As System.EventArgs) Handles TxtboxLastName.TextChanged
        gridFilter(TxtboxLastName, "lastName", dsPeople, "dtPeople", DgvPeople)
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As System.EventArgs) Handles BtnClose.Click
        'if the current values do not match the initial values of particular controls
        '(text boxes, combo boxes) then give the user
        'a chance to save since the user has entered data into the form
        If CheckForFormChanges Then
            Dim myresponse As Integer
            myresponse = MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                                         MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case myresponse
                Case Windows.Forms.DialogResult.Yes
                    'user wants to save so navigate there
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    'do nothing as user wants to stay
            End Select
        Else
            'no changes detected so just close the form
            'and don't ask user if they want to save.
            Me.Close()
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As System.EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Dim animalMilestone As New cAnimalMilestones
            animalMilestone.milestoneType = g_milestoneType
            'in the case of a birth milestone we can change the birth date on the animal record
            'that date will be displayed dynamically
            animalMilestone.milestoneDate = dtpDate.Value.Date
            ' The animal's birth date is written before the milestone row. A later failure returns
            ' to the form without undoing that write.
            If g_milestoneType = "Birth" Then
                animalMilestone.milestoneDate = dtpDate.Value.Date
                If rbApproxBirthDate.Checked Then
                    animalMilestone.actualBirthDate = False
                Else
                    animalMilestone.actualBirthDate = True
                End If
                If animalsDB.UpdateBirthdate(animalMilestone) = False Then
                    MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                    Exit Sub 'if error return to the form
                End If
            End If
            If TxtboxAmount.Text.Trim.Length = 0 Then
                animalMilestone.amount = 0.0
            Else
                animalMilestone.amount = CDbl(TxtboxAmount.Text)
            End If
            animalMilestone.notes = TxtboxNotes.Text.Trim
            animalMilestone.personID = getPersonIDForRecord()
            Dim boolReturnCode = animalMilestoneDB.UpdateAnimalMilestone(animalMilestone, g_recordID)
            If boolReturnCode.Equals(False) Then
                MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                Exit Sub 'if error return to the form
            End If
            'when a milestone record is modified, the status of the animal can change
            'so update the animal record if necessary
            boolReturnCode = animalMilestoneDB.updateAnimalRecordAfterCUDMilestone()
            If boolReturnCode.Equals(False) Then
                MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                Exit Sub 'if error return to the form
            End If
            'recreate the id field in case the info in the id field changed
            g_objectIdentification = g_animalNames(0) & " - " & g_rescueAcronym & " ID No - " & g_animalIDs(0) & vbCrLf &
                                     g_animal & " - " & g_breed & vbCrLf &
                                     g_gender & " - Birth Date (" & g_birthDate & ")"
            g_message = g_milestoneType & " Record Modified "
            ' Called before Close so navigation leaves this form before it is disposed.
            g_requestingForm = m_requestingForm
            backwardNav()
            Close()
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As System.EventArgs)
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As System.EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://docs.example/user-guide/adding_and_managing_animal_milestones.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    ''' <summary>
    ''' Proceeds only when exactly one row is selected; zero or several rows leave a message and
    ''' stay here.
    ''' </summary>
    Private Sub peopleButtonHandling()
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If g_peopleIDs.Count = 0 Then
            Me.lblMessage.Text = "Please select a PCO"
            Exit Sub
        ElseIf g_peopleIDs.Count = 1 Then
            ' set the chocie to determine what entity to set for the cArtifact object
            If m_choice = "Artifacts" Then
                g_artifactEntity = "Person"
            End If
            peopleDB.SetPCOGlobals()
            g_mode = "addNew"
            g_peopleMode = "view"
            g_requestingForm = Me.Name
            forwardNav(m_choice)
        ElseIf g_peopleIDs.Count > 1 Then
            Me.lblMessage.Text = "You may select only one PCO"
            Exit Sub
        End If
    End Sub
    Private Sub PopulatePeopleIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        If DgvPeople.RowCount > 0 Then
            For i = 0 To DgvPeople.RowCount - 1
                If DgvPeople.Rows(i).Selected Then
                    g_peopleIDs.Add(DgvPeople.Rows(i).Cells(0).Value)
                    g_peopleNames.Add(DgvPeople.Rows(i).Cells(1).Value)
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Saves the current date, trimmed amount and trimmed notes in cMilestoneScreenVariables and
    ''' marks them active; the birth date choice and person are not included.
    ''' </summary>
    Public Sub setScreenVariables()
        cMilestoneScreenVariables.active = True
        cMilestoneScreenVariables.milestoneDate = Me.dtpDate.Value.Date
        cMilestoneScreenVariables.amount = Me.TxtboxAmount.Text.Trim
        cMilestoneScreenVariables.notes = Me.TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Opens the person form in edit mode only when exactly one row is selected.
    ''' </summary>
    Private Sub BtnEdit_Click_1(sender As Object, e As EventArgs) Handles BtnEdit.Click
        m_choice = "PCO Details"
        lblMessage.Text = String.Empty
        g_message = String.Empty
        PopulatePeopleIds()
        g_rowNumbers.Clear()
        If g_peopleIDs.Count = 0 Then
            Me.lblMessage.Text = "Please select a PCO"
            Exit Sub
        ElseIf g_peopleIDs.Count = 1 Then
            peopleDB.SetPCOGlobals()
            g_peopleMode = "edit"
            g_requestingForm = Me.Name
            'navigate to the person detail form
            g_navChoice = "Frm1Person" 'set the nav choice
            forwardNav(g_navChoice) ' pass the nav choice to the forward Nav function

            Exit Sub
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' Birth and Intake are refused before any database call.
        If g_milestoneType = "Birth" _
          Or g_milestoneType = "Intake" Then
            lblMessage.Text = "You cannot delete a birth or intake milestone"
            Exit Sub
        End If
        ' When CanDeleteMilestone returns False, the delete is refused and the message below is
        ' shown.
        If animalMilestoneDB.CanDeleteMilestone(g_animalIDs(0), g_milestoneType, g_recordID) = True Then
            Dim myresponse As Integer

            myresponse = MessageBox.Show("Delete this milestone?", "Are you sure?",
                                              MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Select Case myresponse
                Case Windows.Forms.DialogResult.OK
                    If animalMilestoneDB.DeleteAnimalMilestone(g_recordID).Equals(False) Then
                        MessageBox.Show("Error occurred deleting record", "Error", MessageBoxButtons.OK)
                        Exit Sub 'if error return to the form
                    End If
                    ' The deleted record's ID no longer refers to a row, so it is set to zero
                    ' before the animal record is refreshed.
                    g_recordID = 0
                    g_rowNumbers.Clear()
                    ' If this fails, the milestone is already deleted and the form stays open.
                    If animalMilestoneDB.updateAnimalRecordAfterCUDMilestone().Equals(False) Then
                        MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                        Exit Sub 'if error return to the form
                    End If
                    g_message = "Milestone Deleted"
                Case Windows.Forms.DialogResult.Cancel
                    'user wants to cancel so stay on the form
                    Exit Sub
            End Select
        Else
            lblMessage.Text = "You can only delete the last milestone"
            Exit Sub
        End If
        ' Reached only after OK with both the delete and the refresh succeeding.
        g_requestingForm = m_requestingForm
        backwardNav()
        Close()
    End Sub
End Class
