' Records a medicine given to an animal, either as a new record or by editing an existing one, and
' can delete a record or add a typed-in medicine to the saved medicine list. Load fills the
' medicine list, loads the record when g_mode is "edit", sets the date limits and then records
' baseline values. CheckForFormChanges compares the controls with that baseline; the Close button
' and the change handlers both rely on it. Saving validates first, writes through medsDB, steps
' navigation back and closes the form. Shared globals such as g_mode, g_animalIDs and g_message
' carry context to and from other forms.
Imports ZALRINIX.One.CommonHelper

Public Class Frm1MedGiven

    ''' <summary>
    ''' Copied from g_requestingForm when the form loads.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private m_originalClinic As String = String.Empty
    Private m_originalVet As String = String.Empty
    ''' <summary>
    ''' Baseline values for the change check; each holds the trimmed control text captured by
    ''' SetInitialValues.
    ''' </summary>
    Private m_originalAdministerer As String = String.Empty
    Private m_originalMedicine As String = String.Empty
    Private m_originalOtherMed As String = String.Empty
    Private m_originalDosage As String = String.Empty
    ''' <summary>
    ''' Placeholder until SetInitialValues replaces it with the date shown after loading.
    ''' </summary>
    Private m_originalDate As Date = "1900-01-01"
    Private m_originalMonthlyMed As Boolean = False
    Private m_originalNotes As String = String.Empty


    Private Sub Frm1MedGiven_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Medicine Given"

            SetFormCommonCode()

            fillMedsListBox()

            setControls()

            ' The mode is read twice because the default date for a new record must be set only
            ' after the edit branch could have loaded a stored date.
            If g_mode = "addNew" Then
                BtnDelete.Enabled = False
                TxtboxOtherMed.Enabled = False
                lblPrescription.Visible = False
            ElseIf g_mode = "edit" Then
                GetInfo()
            End If

            chkboxAddToSavedMeds.Enabled = False

            If g_mode = "addNew" Then dtpDateGiven.Value = Today.Date
            dtpDateGiven.MaxDate = Today.Date
            ' The date picker is limited to the span from the animal's birth date to today.
            dtpDateGiven.MinDate = g_birthDate

            dtpDateGiven.Select()

            ' This must run after GetInfo and the date setup so the baseline matches what is
            ' shown; captured earlier, loaded values would count as unsaved edits.
            SetInitialValues()

            BtnSave.Focus()
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            WriteErrorLog("Error occurred:  " & "Frm1MedGiven.Frm1MedGiven_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_animalIdentification

        picboxPhoto.Image = g_animalPhoto

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Me.Icon = New System.Drawing.Icon(My.Resources.myIcon)

        ' Drops the first four characters of the form name for the title bar, e.g. "Frm1MedGiven"
        ' becomes "MedGiven"; a name shorter than four characters would throw.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)

    End Sub

    Private Sub setControls()

    End Sub

    Private Sub fillMedsListBox()
        Dim ds As DataSet = medicinesDB.GetMedicines("dtMedicines")

        ' Adds each medicineName in table order; any exception here is caught by the Load handler.
        For i As Integer = 0 To ds.Tables("dtMedicines").Rows.Count - 1
            lstboxMedicines.Items.Add(ds.Tables("dtMedicines").Rows(i).Item("medicineName"))
        Next
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Routes key presses to the shared handler with the Close and Save buttons as its targets.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub GetInfo()
        Dim med As String = String.Empty
        Dim medFound As Boolean = False

        Dim ds As DataSet = medsDB.GetSingleMedRecord("dtMed")
        ' With no row, every field keeps its default and med stays empty.
        If Not ds Is Nothing AndAlso ds.Tables("dtMed").Rows.Count > 0 Then

            med = ds.Tables("dtMed").Rows(0).Item("medicineName")
            TxtboxAdministeredBy.Text = ds.Tables("dtMed").Rows(0).Item("administeredBy")
            TxtboxDosage.Text = ds.Tables("dtMed").Rows(0).Item("thisDosageAndPrescription")
            dtpDateGiven.Value = CDate(ds.Tables("dtMed").Rows(0).Item("dateAdministered"))
            TxtboxNotes.Text = ds.Tables("dtMed").Rows(0).Item("notes")
        End If

        ' Matches the stored name against the list items; the loop stops at the first match.
        For i As Integer = 0 To lstboxMedicines.Items.Count - 1
            If lstboxMedicines.Items(i) = med Then
                lstboxMedicines.SelectedIndex = i
                medFound = True
                Exit For
            End If

        Next

        ' A name that is not among the list items is treated as a typed-in medicine, so the Other
        ' Med box is ticked and filled with it.
        If Not medFound Then
            chkboxOtherMed.Checked = True
            TxtboxOtherMed.Text = med
        End If

    End Sub

    ''' <summary>
    ''' Runs two passes. Pass 0 only colours the labels of missing fields red, so the user sees
    ''' every problem at once. Pass 1 stops at the first missing field, sets its message and moves
    ''' focus there. For example, with Dosage and Administered By both blank, pass 0 marks both
    ''' labels red and pass 1 returns False with "Dosage is required".
    ''' </summary>
    Private Function ValidData() As Boolean

        For i = 0 To 1
            ' With Other Med ticked, the typed text is required and the list selection is ignored.
            If chkboxOtherMed.Checked Then
                lblMedicine.ForeColor = SystemColors.ControlText
                If TxtboxOtherMed.Text.Trim.Length = 0 Then
                    chkboxOtherMed.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "Medicine is required"
                        TxtboxOtherMed.Select()
                        Return False
                    End If
                End If
                chkboxOtherMed.ForeColor = SystemColors.ControlText
            Else
                If lstboxMedicines.SelectedItems.Count = 0 Then
                    lblMedicine.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "Medicine is required"
                        lstboxMedicines.Select()
                        Return False
                    End If
                Else
                    lblMedicine.ForeColor = SystemColors.ControlText

                End If
            End If

            If TxtboxDosage.Text.Trim = String.Empty Then
                lblDosage.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Dosage is required"
                    TxtboxDosage.Select()
                    Return False
                End If
            Else
                lblDosage.ForeColor = SystemColors.ControlText

            End If

            If TxtboxAdministeredBy.Text.Trim = String.Empty Then
                lblPersonAdministering.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Administered By is required"
                    TxtboxAdministeredBy.Select()
                    Return False
                End If
            Else
                lblPersonAdministering.ForeColor = SystemColors.ControlText
            End If

            ' The future-date check has no colouring step and returns in the first pass.
            If dtpDateGiven.Value.Date > Today.Date Then
                lblMessage.Text = "Date cannot be in the future"
                dtpDateGiven.Select()
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Also disables the Other Med box and its checkbox, which enableControls leaves as they are.
    ''' </summary>
    Private Sub disableControls()

        TxtboxAdministeredBy.Enabled = False
        TxtboxDosage.Enabled = False
        lstboxMedicines.Enabled = False
        dtpDateGiven.Enabled = False
        TxtboxNotes.Enabled = False
        TxtboxOtherMed.Enabled = False
        chkboxOtherMed.Enabled = False

    End Sub

    Private Sub enableControls()
        TxtboxAdministeredBy.Enabled = True
        TxtboxDosage.Enabled = True
        lstboxMedicines.Enabled = True
        dtpDateGiven.Enabled = True
        TxtboxNotes.Enabled = True
    End Sub

    Private Sub SetInitialValues()

        m_originalAdministerer = TxtboxAdministeredBy.Text.Trim

        m_originalMedicine = lstboxMedicines.Text.Trim

        m_originalOtherMed = TxtboxOtherMed.Text.Trim

        m_originalDosage = TxtboxDosage.Text.Trim

        m_originalDate = dtpDateGiven.Value.Date

        m_originalNotes = TxtboxNotes.Text.Trim

    End Sub

    ''' <summary>
    ''' Returns True at the first field whose trimmed value differs from the baseline, so
    ''' whitespace-only edits do not count as changes.
    ''' </summary>
    Private Function CheckForFormChanges()

        If TxtboxAdministeredBy.Text.Trim <> m_originalAdministerer Then Return True
        If lstboxMedicines.Text.Trim <> m_originalMedicine Then Return True
        If TxtboxOtherMed.Text.Trim <> m_originalOtherMed Then Return True
        If TxtboxDosage.Text.Trim <> m_originalDosage Then Return True
        If dtpDateGiven.Value.Date <> m_originalDate Then Return True
        Dim addToSavedMeds As Boolean = False
        If addToSavedMeds <> m_originalMonthlyMed Then Return True
        If TxtboxNotes.Text.Trim <> m_originalNotes Then Return True

        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Dim response As DialogResult

        ' Unchanged forms close without a prompt. Yes saves through the Save handler, which closes
        ' the form only if validation and the write succeed. No clears g_message and closes.
        ' Cancel leaves the form open.
        If CheckForFormChanges() Then
            response = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.Yes Then
                BtnSave_Click(sender, e)
            ElseIf response = Windows.Forms.DialogResult.No Then
                g_message = String.Empty
                Me.Close()
            Else
                Exit Sub
            End If
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        If Not ValidData() Then Exit Sub

        Dim oMed As cMed = New cMed
        oMed.administeredBy = TxtboxAdministeredBy.Text.Trim
        oMed.dateAdministered = dtpDateGiven.Value.Date
        ' The typed name is used as entered, while the other text fields are trimmed.
        If chkboxOtherMed.CheckState = CheckState.Checked Then
            oMed.medicineName = TxtboxOtherMed.Text
        Else
            oMed.medicineName = lstboxMedicines.SelectedItem
        End If
        oMed.administered = True
        oMed.thisDosageAndPrescription = TxtboxDosage.Text.Trim
        oMed.notes = TxtboxNotes.Text.Trim

        ' Edit mode updates the loaded record once; add mode writes one record per selected
        ' animal.
        If g_mode = "edit" Then
            Dim ret As Boolean = medsDB.updateMedGiven(oMed)
            If ret = False Then
                MessageBox.Show("Error Occurred Updating the Med", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = "Med modified"

        Else

            ' Before each InsertMed call, g_animalID is set to the matching entry of g_animalIDs,
            ' and the same cMed object is passed each time. If an insert fails, the loop stops
            ' with a message and the form stays open; records already written are not removed.
            For eachID As Integer = 0 To g_animalIDs.Count - 1
                g_animalID = g_animalIDs(eachID)

                Dim ret As Boolean = medsDB.InsertMed(oMed)

                If ret = False Then
                    MessageBox.Show("Error Occurred Saving the Med", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If

            Next

            g_message = "Med saved"

        End If

        ' The typed name is added to the saved list only when both checkboxes are ticked, and only
        ' after the med record has been written.
        If chkboxAddToSavedMeds.Checked AndAlso chkboxOtherMed.Checked Then
            Dim oMedicine As cMedicine = New cMedicine

            oMedicine.medicineName = TxtboxOtherMed.Text.Trim

            medicinesDB.InsertMedicine(oMedicine)
        End If

        ' Navigation steps back before the form closes, carrying g_message as set above.
        navigation.backwardNav()

        Me.Close()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' Opens the user guide page; any failure to launch it shows a message instead.
        Try
            System.Diagnostics.Process.Start("https://www.helpdocs.example/User-Guide-V2/adding_maintaining_records_of_medications_given.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    ''' <summary>
    ''' Ticking clears the list selection, so the typed name and a list pick never both hold a
    ''' value. The add-to-saved-list option is usable only while Other Med is ticked.
    ''' </summary>
    Private Sub chkboxOtherMed_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxOtherMed.CheckedChanged

        If chkboxOtherMed.CheckState = CheckState.Checked Then
            lstboxMedicines.Enabled = False
            lstboxMedicines.SelectedItems.Clear()
            TxtboxOtherMed.Enabled = True
            TxtboxOtherMed.Focus()
            chkboxAddToSavedMeds.Enabled = True
        Else
            lstboxMedicines.Enabled = True
            TxtboxOtherMed.Enabled = False
            chkboxAddToSavedMeds.Enabled = False
        End If

    End Sub

    Private Sub lstboxMedicines_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstboxMedicines.SelectedIndexChanged
        ' Ticking Other Med clears the selection, which raises this too; that is not a pick.
        If lstboxMedicines.SelectedIndex = -1 Then Exit Sub
        ' Picking a list item clears and disables the typed name and unticks Other Med, which
        ' raises that checkbox's handler in turn.
        TxtboxOtherMed.Enabled = False
        TxtboxOtherMed.Text = String.Empty
        chkboxOtherMed.Checked = False
        chkboxOtherMed.ForeColor = SystemColors.ControlText
    End Sub

    ''' <summary>
    ''' This shared handler only ever sets g_formChanged to True; nothing here sets it back to
    ''' False.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles dtpDateGiven.CloseUp,
                                                                         TxtboxAdministeredBy.TextChanged,
                                                                         TxtboxNotes.TextChanged,
                                                                         TxtboxDosage.TextChanged,
                                                                         lstboxMedicines.SelectedIndexChanged,
                                                                         chkboxOtherMed.CheckedChanged
        ' The check runs against the baseline on every listed event, including the ones raised
        ' while loading; before SetInitialValues runs, that baseline still holds its starting
        ' values.
        If Me.CheckForFormChanges Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        ' Only OK deletes; Cancel falls through and leaves the form open.
        Dim response As DialogResult = MessageBox.Show("Confirm deletion of this med record", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If response = DialogResult.OK Then
            ' deleteMed takes no argument, so the record to delete is not passed from this form.
            medsDB.deleteMed()
            g_message = lstboxMedicines.SelectedItem & " deleted"
            navigation.backwardNav()
            Me.Close()
        ElseIf response = DialogResult.Cancel Then

        End If
    End Sub

End Class
