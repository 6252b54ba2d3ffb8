''' <summary>
''' Add or edit is chosen by g_mode. Load only fetches a record for "edit", but Save treats any
''' value other than "addNew" as an update.
''' </summary>
Public Class Frm1VaccinationType

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Class constant and variables.
    Private m_requestingForm As String = String.Empty

    '// Data set containing the Vaccination Types.
    Private dsVaccinationTypes As New DataSet


    '// Grabbing the pre-existing vaccination type, that may have been changed
    Private m_initialVaccination As String = String.Empty
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    Form Load.
    '// Description:     Form load routine, set the initial form values.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Frm1VaccinationType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Vaccination Type"
            SetFormCommonCode()

            '// Check if this is an Add or Edit and if this is an edit, grab the Vaccination data
            Select Case g_mode
                ' The mode strings are compared exactly and are case sensitive. A value that
                ' matches neither case sets no AcceptButton and loads no record.
                Case "addNew"
                    BtnDelete.Enabled = False
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
                Case "edit"
                    getVaccinationType()
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
            End Select

            ' This runs after the BtnSave.Focus calls so the caret ends up in the text box. Enter
            ' still triggers Save through AcceptButton.
            TxtboxVaccinationType.Select()

            '// Capture values to see if any have changed.
            SetInitialValues()
            ' This must come after the Select Case, because getVaccinationType can overwrite
            ' g_animalType from the record in edit mode.
            lblAnimalTypeValue.Text = g_animalType
        Catch ex As Exception
            ' The full message and stack trace go to the log, while the user only sees a generic
            ' message and the form stays open.
            WriteErrorLog("Error occurred:  Frm1VaccinationType.Frm1VaccinationType_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    SetFormCommonCode.
    '// Description:     Set generic form properties and values.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub SetFormCommonCode()

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Grab the form width and set the global form width parameter for future dynamic centering.
        g_formWidth = Me.Width

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Let's get the request form and set the header label.
        m_requestingForm = g_requestingForm

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Let's get any lingering messages.
        lblMessage.Text = g_message

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Flag that this form is now open.
        g_inputForms.Add(Me.Name)

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Set icon and form text.
        Icon = New Icon(My.Resources.myIcon)
        ' This drops the first four characters of the form name, so "Frm1VaccinationType" becomes
        ' "VaccinationType". The name must be at least four characters long.
        Dim formName As String = Me.Name.Remove(0, 4)
        Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Set control locations.
        Call CommonControlLocationOne(lblTitle, lblMessage, Me)

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Loop through form objects and uppercase any text field data.
        Call setControlsOne(Me)

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    getVaccinationType.
    '// Description:     Grab Vaccination Type values and populate fields.
    '//                  This is for updates only, you cannot edit the data keys.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub getVaccinationType()
        ' If the fetch fails, the text box stays empty, and that empty value becomes the baseline
        ' for change detection.
        Try
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            '// Grab the Vaccination recordset.
            dsVaccinationTypes = GetVaccinationTypeByID("dtVaccinationTypes", CInt(g_recordID))

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            '// Any records? Yes, set form values.
            If dsVaccinationTypes IsNot Nothing AndAlso dsVaccinationTypes.Tables("dtVaccinationTypes").Rows.Count > 0 Then

                '//////////////////////////////////////////////////////////////////////////////////////////////////////////
                '// Vaccination Type
                g_animalType = IIf(Not IsDBNull(dsVaccinationTypes.Tables("dtVaccinationTypes").Rows(0).Item("animalType")), dsVaccinationTypes.Tables("dtVaccinationTypes").Rows(0).Item("animalType"), String.Empty)
                ' Only the first row is used. A DBNull value becomes an empty string.
                TxtboxVaccinationType.Text = IIf(Not IsDBNull(dsVaccinationTypes.Tables("dtVaccinationTypes").Rows(0).Item("vaccinationType")), dsVaccinationTypes.Tables("dtVaccinationTypes").Rows(0).Item("vaccinationType"), String.Empty)

            End If

        Catch objErr As Exception
            MessageBox.Show("Error")
        End Try

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Handles: Key down
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    ValidData.
    '// Description:     Data validation processing.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function ValidData() As Boolean

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Check required fields.
        For intI = 0 To 1
            '// Vaccination Type
            If TxtboxVaccinationType.Text.Trim.Length = 0 Then
                lblVaccinationType.ForeColor = Color.Red
                If intI = 1 Then
                    lblMessage.Text = "Vaccination type is required"
                    TxtboxVaccinationType.Focus()
                    Return False
                End If
                lblVaccinationType.ForeColor = SystemColors.ControlText
            End If
        Next

        Return True

    End Function

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    SetInitialValues.
    '// Description:     Capture the starting values.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub SetInitialValues()

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Capture the original vaccination.
        m_initialVaccination = TxtboxVaccinationType.Text.Trim()

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Sub/Function:    CheckForFormChanges.
    '// Description:     This function will check starting form values and any current values to
    '//                  determine if there are changes that need to be saved.
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function CheckForFormChanges()

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////
        '// Check if the current values have changed from the starting values.
        If (TxtboxVaccinationType.Text.Trim <> m_initialVaccination) Then Return True

        ' Both sides are trimmed, so adding or removing only leading or trailing spaces never
        ' counts as a change.
        Return False
    End Function

    '=============================================================================================================================
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Dim result As DialogResult
        If CheckForFormChanges() Then
            result = MessageBox.Show("Do you want to save your changes?",
                                    "Are you sure?",
                                    MessageBoxButtons.YesNoCancel,
                                    MessageBoxIcon.Question)
            Select Case result
                Case DialogResult.Yes
                    ' Yes goes through the normal save, so a failed validation leaves the form
                    ' open with the error shown.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' The shared message is cleared so nothing stale is shown by the form that
                    ' opens next.
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
                    ' Cancel leaves the form open with the edits kept.
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub
    '=============================================================================================================================
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        Else

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            '// Set flag.
            Dim success As Boolean = False

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            '// create a Vaccination Type record. Use the form data to populate record to be handed off to the database
            Dim vaccinationType As New cVaccinationType

            ' In edit mode this value was refreshed from the loaded record, and in add mode it
            ' comes from the caller.
            vaccinationType.animal = g_animalType
            vaccinationType.vaccinationType = TxtboxVaccinationType.Text.Trim

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            '// Based on the Add/Edit use the appropriate routine for the database update.
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////
            If g_mode = "addNew" Then
                ' Whether the database call succeeds or fails, the form still navigates back and
                ' closes. The outcome is only reported through g_message.
                success = addNewVaccinationType(vaccinationType)
                If success Then
                    g_message = vaccinationType.vaccinationType & " saved"
                Else
                    g_message = "Error"
                End If
            Else
                success = UpdateVaccinationType(vaccinationType)
                If success Then
                    g_message = vaccinationType.vaccinationType & " modified"
                Else
                    g_message = "Error"
                End If
            End If
            ' g_message is set before this call and before Close, so the message is already in
            ' place during navigation.
            Call backwardNav()
            Me.Close()
        End If
    End Sub
    '=============================================================================================================================
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Both the local and the shared messages are cleared before the guide is opened.
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' On .NET Framework, passing a URL to Process.Start opens it in the default browser.
            ' Any failure is caught and reported instead of thrown.
            System.Diagnostics.Process.Start("https://www.sheltersoft.example/User-Guide-V2/creating_and_managing_vaccination_types.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
            Exit Sub
        End Try
    End Sub
    '=============================================================================================================================
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxVaccinationType.TextChanged
        ' This only ever sets the flag. Typing the original text back does not clear it.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Deletion asks for confirmation first and uses the trimmed text in the prompt.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim result As DialogResult = MessageBox.Show("Confirm deletion of " & TxtboxVaccinationType.Text.Trim,
                                    "Are you sure?",
                                    MessageBoxButtons.OKCancel,
                                    MessageBoxIcon.Question)
        Select Case result
            Case DialogResult.OK
                deleteVaccinationType()
                ' The text is read while the controls still exist. The message is set without
                ' checking any result from the delete.
                g_message = TxtboxVaccinationType.Text.Trim & " Deleted"
                Call backwardNav()
                Me.Close()
            Case DialogResult.Cancel
                Exit Sub
        End Select
    End Sub
End Class
