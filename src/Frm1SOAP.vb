' Edits one SOAP note (subjective, objective, assessment, plan, date and optional weight) for the
' first animal in g_animalIDs. The mode in g_mode decides whether it makes a new record or loads
' the existing one named by g_recordID. Load reads shared globals and fills the controls, then
' snapshots the trimmed text so the close check can tell real edits apart. Save and the Meds
' button both validate first and then write through healthDB. Save returns via backwardNav, while
' Meds moves on to the prescription form with g_recordID pointing at the saved note. Status text
' passes between forms in g_message.
Imports System.Data.SQLite

Public Class Frm1SOAP
    Dim m_requestingForm As String = String.Empty
    Dim dsReminders As New DataSet()
    ''' <summary>
    ''' Trimmed control text captured once the form is filled. CheckForFormChanges compares against
    ''' these, so text that was pre-filled by loading does not count as a user edit.
    ''' </summary>
    Private m_initialSubjective As String = String.Empty
    Private m_initialObjective As String = String.Empty
    Private m_initialAssessment As String = String.Empty
    Private m_initialPlan As String = String.Empty
    Private m_initialWeight As String = String.Empty
    '************************* form code *************************

    Private Sub Frm1SOAP_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The order matters: setControls may fill the boxes (stored record or intake notes), and
        ' only afterwards does SetInitialValues take the snapshot. Any exception is logged with
        ' its stack trace, and the form stays open showing only a generic message.
        Try
            lblTitle.Text = "SOAP"
            SetFormCommonCode()
            TxtboxSubjective.Focus()
            setControls()
            TxtboxSubjective.Select()
            SetInitialValues()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1SOAP.Frm1SOAP_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        ' Copies shared globals into this form and registers the form name in g_inputForms.
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Dim currentIcon As New Icon(myIcon)
        Me.Icon = currentIcon
        Dim lookup As String
        ' Drops the first four characters of the form name for the window caption, so "Frm1SOAP"
        ' becomes "SOAP".
        lookup = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & lookup
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub setControls()
        Select Case g_mode
            Case "addNew" '***** set new form *****
                ' For a new note, the vet and clinic line is shown only when the signed-in role is
                ' Veterinarian. Delete is disabled because there is no saved record yet.
                If g_role = "Veterinarian" Then
                    lblVetAndClinic.Text = g_userName & vbNewLine & g_clinicName
                Else
                    lblVetAndClinic.Text = String.Empty
                End If
                ' Only for the one user ID compared here may a first note be pre-filled from
                ' intake notes.
                If g_userID = "aaaald" Then '  dummy id for demo. (params must complete)
                    testForFirstSOAP()
                End If
                BtnDelete.Enabled = False
            Case "edit" '******************** set edit form ****************
                GetInfo()
        End Select
        lblWeightMeasure.Text = "Weight in " & g_weightMeasure
        ' The date picker is bounded from the animal's birth date up to today.
        dtpSOAPDate.MaxDate = Today.Date
        dtpSOAPDate.MinDate = g_birthDate
        BtnSave.Focus()
        Me.AcceptButton = BtnSave
    End Sub

    Private Sub GetInfo()
        Dim ds As DataSet = healthDB.GetSOAPRecord("dtSOAPRecord", g_recordID)
        If ds Is Nothing = False AndAlso ds.Tables("dtSOAPRecord").Rows.Count > 0 Then
            dtpSOAPDate.Value = ds.Tables("dtSOAPRecord").Rows(0)("actionDate")
            ' Weight is shown only when the stored value is non-null and greater than zero. A zero
            ' or negative weight leaves the box as it was, which is blank on a fresh form.
            If IsDBNull(ds.Tables("dtSOAPRecord").Rows(0)("weight")) Then
                TxtboxWeight.Text = String.Empty
            ElseIf ds.Tables("dtSOAPRecord").Rows(0)("weight") > 0 Then
                TxtboxWeight.Text = ds.Tables("dtSOAPRecord").Rows(0)("weight")
            End If
            Dim ID As Long = ds.Tables("dtSOAPRecord").Rows(0)("ID")
            lblVetAndClinic.Text = ds.Tables("dtSOAPRecord").Rows(0)("veterinarian") & vbNewLine & ds.Tables("dtSOAPRecord").Rows(0)("clinic")
            TxtboxSubjective.Text = ds.Tables("dtSOAPRecord").Rows(0)("subjective")
            TxtboxObjective.Text = ds.Tables("dtSOAPRecord").Rows(0)("objective")
            TxtboxAssessment.Text = ds.Tables("dtSOAPRecord").Rows(0)("assessment")
            TxtboxPlan.Text = ds.Tables("dtSOAPRecord").Rows(0)("soapPlan")
        End If
    End Sub

    Private Sub testForFirstSOAP()
        Dim ds As DataSet = healthDB.GetSOAPs("dtSOAPS", g_animalIDs(0))
        ' Runs only when the animal has no SOAP records yet. It then needs exactly one intake
        ' record with non-null notes, and copies those notes into Subjective.
        If ds.Tables("dtSOAPS").Rows.Count = 0 Then
            ' test for intake notes and use notes as subjective
            Dim dsAR As DataSet = animalMilestoneDB.GetAnimalIntakeRecord("dtAnimalIntakeRecord", g_animalIDs(0))
            If dsAR.Tables("dtAnimalIntakeRecord").Rows.Count = 1 Then
                If IsDBNull(dsAR.Tables("dtAnimalIntakeRecord").Rows(0)("notes")) = False Then
                    TxtboxSubjective.Text = dsAR.Tables("dtAnimalIntakeRecord").Rows(0)("notes")
                End If
            End If
            dsAR.Dispose()
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    '********************** validations ******************************
    Private Function ValidData() As Boolean
        ' Two passes over the same checks. Date and weight errors return at once in either pass.
        ' Pass 0 marks every empty required label red without stopping. Pass 1 then stops at the
        ' first empty one, setting its message and focus. For example, with Objective and Plan
        ' empty, both labels turn red in pass 0, and pass 1 returns at "Objective is required".
        For pass As Integer = 0 To 1
            If IsDate(dtpSOAPDate.Value.Date) = False Then
                lblMessage.Text = "Please Enter a Correct Date"
                dtpSOAPDate.Focus()
                Return False
            End If
            ' A blank weight is allowed; only non-blank text must be numeric.
            If TxtboxWeight.Text.Trim.Length > 0 Then
                If IsNumeric(TxtboxWeight.Text) = False Then
                    lblMessage.Text = "Weight must be numeric"
                    TxtboxWeight.Focus()
                    Return False
                End If
            End If
            If dtpSOAPDate.Value.Date > Today Then
                lblMessage.Text = "Date cannot be in the future"
                dtpSOAPDate.Focus()
                Return False
            End If
            If TxtboxSubjective.Text.Trim = String.Empty Then
                lblSubjective.ForeColor = Color.Red
                If pass = 1 Then
                    lblMessage.Text = "Subjective is required"
                    TxtboxSubjective.Focus()
                    Return False
                End If
            Else
                lblSubjective.ForeColor = SystemColors.ControlText
            End If
            If TxtboxObjective.Text.Trim = String.Empty Then
                lblObjective.ForeColor = Color.Red
                If pass = 1 Then
                    lblMessage.Text = "Objective is required"
                    TxtboxObjective.Focus()
                    Return False
                End If
            Else
                lblObjective.ForeColor = SystemColors.ControlText
            End If
            If TxtboxAssessment.Text.Trim = String.Empty Then
                lblAssessment.ForeColor = Color.Red
                If pass = 1 Then
                    lblMessage.Text = "Assessment is required"
                    TxtboxAssessment.Focus()
                    Return False
                End If
            Else
                lblAssessment.ForeColor = SystemColors.ControlText
            End If
            If TxtboxPlan.Text.Trim = String.Empty Then
                lblPlan.ForeColor = Color.Red
                If pass = 1 Then
                    lblMessage.Text = "Plan is required"
                    TxtboxPlan.Focus()
                    Return False
                End If
            Else
                lblPlan.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialSubjective = TxtboxSubjective.Text.Trim()
        m_initialObjective = TxtboxObjective.Text.Trim()
        m_initialAssessment = TxtboxAssessment.Text.Trim()
        m_initialPlan = TxtboxPlan.Text.Trim()
        m_initialWeight = TxtboxWeight.Text.Trim()
    End Sub

    Private Sub cmdMeds_Click(sender As Object, e As EventArgs) Handles cmdMeds.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Validates, saves the note, then navigates forward to the prescription form for that
        ' note.
        If ValidData() = True Then
            Dim rec As New cAnimalHealth
            rec.actionDate = dtpSOAPDate.Value.Date
            If TxtboxWeight.Text.Trim.Length > 0 Then
                rec.weight = TxtboxWeight.Text
            End If
            rec.veterinarian = g_userName.Trim
            rec.clinic = g_clinicName.Trim
            rec.subjective = TxtboxSubjective.Text.Trim
            rec.objective = TxtboxObjective.Text.Trim
            rec.assessment = TxtboxAssessment.Text.Trim
            rec.soapPlan = TxtboxPlan.Text.Trim
            '**** if we get here then all is well, save it ****
            If g_mode = "edit" Then
                ' In edit mode the record is updated here. A failure shows a message and stops
                ' before any navigation.
                Dim ok As Boolean = healthDB.UpdateSOAP(rec, g_userName, g_clinicName)
                If ok = False Then
                    MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Else
                If g_mode = "addNew" Then
                    ' For a new note, BtnSave_Click validates again, inserts the record and closes
                    ' this form. The newest SOAP for the animal is then read back so g_recordID
                    ' carries the inserted note's ID to the prescription form.
                    BtnSave_Click(sender, e)
                    Dim ds As DataSet = healthDB.GetNewestSOAPRecord("dtNewestSOAPRecord", g_animalIDs(0))
                    If ds Is Nothing = False AndAlso ds.Tables("dtNewestSOAPRecord").Rows.Count > 0 Then
                        g_recordID = ds.Tables("dtNewestSOAPRecord").Rows(0)("ID")
                        ds.Clear()
                    End If
                End If
            End If
            ' These globals tell the prescription form which form and button sent it there.
            g_requestingForm = Me.Name
            g_senderButton = "Meds"
            g_navChoice = "Frm1Prescription"
            forwardNav(g_navChoice)
        End If
    End Sub

    ''' <summary>
    ''' Compares trimmed text, so adding or removing only leading or trailing spaces does not count
    ''' as a change. The result is True as soon as one field differs from its snapshot.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxSubjective.Text.Trim <> m_initialSubjective Then Return True
        If TxtboxObjective.Text.Trim <> m_initialObjective Then Return True
        If TxtboxAssessment.Text.Trim <> m_initialAssessment Then Return True
        If TxtboxPlan.Text.Trim <> m_initialPlan Then Return True
        If TxtboxWeight.Text.Trim <> m_initialWeight Then Return True
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            ' Yes saves, and the form closes only if validation and the save succeed. No discards
            ' the changes and closes. Cancel or dismissing the box leaves the form open.
            Dim result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case result
                Case System.Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case System.Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
            End Select
        Else
            g_message = String.Empty
            Me.Close()
        End If
    End Sub

    ' *********************** Buttons **************************
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() = True Then
            Dim rec As New cAnimalHealth
            rec.actionDate = dtpSOAPDate.Value.Date
            rec.animalID = g_animalIDs(0)
            rec.animalName = g_animalNames(0)
            ' New records are always written with sort order 1, status "Complete" and type "SOAP".
            ' In edit mode the same object goes to UpdateSOAP.
            rec.sortOrder = 1
            rec.status = "Complete" ' default status for saved SOAPs and Plan
            rec.type = "SOAP"
            ' Weight is assigned only when typed, so a blank box leaves the record's weight at
            ' whatever cAnimalHealth defaults to.
            If TxtboxWeight.Text.Trim.Length > 0 Then
                rec.weight = TxtboxWeight.Text.Trim
            End If
            rec.veterinarian = g_userName.Trim
            rec.clinic = g_clinicName.Trim
            rec.subjective = TxtboxSubjective.Text.Trim
            rec.objective = TxtboxObjective.Text.Trim
            rec.assessment = TxtboxAssessment.Text.Trim
            rec.soapPlan = TxtboxPlan.Text.Trim
            '**** if we get here then all is well, save it ****
            If g_mode = "edit" Then
                ' On failure the form stays open with its data. On success the status text is set
                ' before backwardNav, so the returning form can show it.
                Dim ok As Boolean = healthDB.UpdateSOAP(rec, g_userName, g_clinicName)
                If ok = False Then
                    MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    '***********   popup message occurring   ************
                    g_message = "SOAP Modified"
                    backwardNav()
                    Me.Close()
                End If
            Else
                Dim ok As Boolean = healthDB.InsertAnimalHealthRecord(rec)
                If ok = False Then
                    MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    '***********   popup message occurring   ************
                    g_message = "SOAP Saved"
                    backwardNav()
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Opens the SOAP page of the user guide through the shell. Any failure to start it
            ' only shows a message.
            System.Diagnostics.Process.Start("https://help.example/User-Guide-V2/adding_and_managing_soaps.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnWeightHistory_Click(sender As Object, e As EventArgs) Handles BtnWeightHistory.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' Shows weight history for the first selected animal. No data is passed from this form.
        healthDB.ShowWeightHistory("dtWeightHistory", g_animalIDs(0))
    End Sub

    ''' <summary>
    ''' Only the four SOAP text boxes raise this, not the weight box. It sets g_formChanged to True
    ''' when the text differs from the snapshot and never sets it back to False.
    ''' </summary>
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxSubjective.TextChanged, TxtboxAssessment.TextChanged, TxtboxObjective.TextChanged, TxtboxPlan.TextChanged
        If CheckForFormChanges() Then
            g_formChanged = True
        Else
            Return
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' Only Yes deletes the record in g_recordID. Either outcome is reported through g_message,
        ' and the form navigates back and closes. No and Cancel leave everything unchanged.
        Dim result = MessageBox.Show("Are you sure you want to delete this entry?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Select Case result
            Case System.Windows.Forms.DialogResult.Yes
                Dim ok As Boolean = healthDB.DeleteRecord(g_recordID)
                If ok = False Then
                    g_message = "SOAP not deleted"
                Else
                    g_message = "SOAP deleted"
                End If
                backwardNav()
                Me.Close()
            Case System.Windows.Forms.DialogResult.No
            Case System.Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
End Class
