''' <summary>
''' Edits one Intake milestone (g_recordID), opened from Frm1Milestones, Frm1MilestoneQuery and
''' Frm1MilestoneSearch. The PCO of the intake stays as stored; the other rescue is picked from
''' the rescues on file.
''' </summary>
Public Class Frm1EditIntake
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The animal of the loaded intake. It sets g_animalID for validation and g_animalIDs after
    ''' saving.
    ''' </summary>
    Private m_animalID As Long = 0

    Private Sub Frm1EditIntake_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Intake"
            SetFormCommonCode()
            Dim dsRescues As DataSet = peopleDB.GetRescues("dtRescues")
            ' The empty first entry allows no other rescue to be chosen.
            CmbboxOtherRescue.Items.Add(String.Empty)
            If dsRescues IsNot Nothing Then
                For Each row As DataRow In dsRescues.Tables("dtRescues").Rows
                    CmbboxOtherRescue.Items.Add(row("lastName").ToString)
                Next
            End If
            ' MaxDate is set before GetInfo, so no date after today can be picked. Setting a
            ' stored date later than today would throw, and the load handler would catch it.
            dtpDate.MaxDate = Today
            GetInfo()
            AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1EditIntake.Frm1EditIntake_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        Dim ds As DataSet = animalMilestoneDB.GetIntakeRecord("dtIntake", g_recordID)
        If ds Is Nothing OrElse ds.Tables("dtIntake").Rows.Count = 0 Then
            lblMessage.Text = "Intake record not found"
            ' When the record is missing, Save is disabled, so nothing can be written.
            BtnSave.Enabled = False
            Exit Sub
        End If
        Dim row As DataRow = ds.Tables("dtIntake").Rows(0)
        ' animalID and milestoneDate are converted directly, so the intake row must hold values
        ' for both.
        m_animalID = CLng(row("animalID"))
        dtpDate.Value = CDate(row("milestoneDate"))
        TxtboxHowAcquired.Text = row("howAcquired").ToString
        Dim otherRescue As String = row("otherRescue").ToString
        ' A stored rescue that is no longer in the list is added, so it can still be shown and
        ' kept.
        If otherRescue.Length > 0 AndAlso Not CmbboxOtherRescue.Items.Contains(otherRescue) Then CmbboxOtherRescue.Items.Add(otherRescue)
        CmbboxOtherRescue.SelectedItem = otherRescue
        TxtboxOtherRescueIDNo.Text = row("otherRescueIDNo").ToString
        ' A null or zero fee shows as blank. If it is left blank, intake.fee is not assigned on
        ' save.
        TxtboxFee.Text = IIf(IsDBNull(row("fee")) OrElse CDec(row("fee")) = 0, String.Empty, row("fee").ToString)
        TxtboxAmount.Text = IIf(IsDBNull(row("amount")) OrElse CDec(row("amount")) = 0, String.Empty, row("amount").ToString)
        TxtboxNotes.Text = row("notes").ToString
        ' UpdateIntakeMilestone writes g_peopleIDs(0) as the person, so the stored one is kept.
        g_peopleIDs.Clear()
        g_peopleIDs.Add(row("personID").ToString)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' The same sequencing check as Frm1MilestoneDetail, then the two amounts.
    ''' </summary>
    Private Function ValidData() As Boolean
        lblMessage.Text = String.Empty
        ' g_animalID is set just before validateSequencing, which is given no animal ID of its
        ' own.
        g_animalID = m_animalID
        ' "U" and "Intake" are passed with the chosen date. On failure the reason is read from
        ' g_message.
        If Not animalMilestoneDB.validateSequencing("U", dtpDate.Value.Date, "Intake") Then
            lblMessage.Text = g_message
            dtpDate.Focus()
            Return False
        End If
        ' A blank fee is allowed. Any other text must pass IsNumeric before CDec uses it on save.
        If TxtboxFee.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxFee.Text) Then
            lblMessage.Text = "Invalid Amount"
            TxtboxFee.Focus()
            Return False
        End If
        If TxtboxAmount.Text.Trim.Length > 0 AndAlso Not IsNumeric(TxtboxAmount.Text) Then
            lblMessage.Text = "Invalid Amount"
            TxtboxAmount.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not ValidData() Then Exit Sub
        Dim intake As New cAnimalMilestones
        intake.milestoneDate = dtpDate.Value.Date
        intake.howAcquired = TxtboxHowAcquired.Text.Trim
        intake.otherRescue = CStr(CmbboxOtherRescue.SelectedItem)
        intake.otherRescueIDNo = TxtboxOtherRescueIDNo.Text.Trim
        ' A blank amount leaves the field unassigned on the new cAnimalMilestones.
        If TxtboxFee.Text.Trim.Length > 0 Then intake.fee = CDec(TxtboxFee.Text.Trim)
        If TxtboxAmount.Text.Trim.Length > 0 Then intake.amount = CDec(TxtboxAmount.Text.Trim)
        intake.notes = TxtboxNotes.Text.Trim
        If Not animalMilestoneDB.UpdateIntakeMilestone(intake) Then
            MessageBox.Show("Error occurred saving record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' g_animalIDs is set to this animal alone before updateAnimalRecordAfterCUDMilestone,
        ' which takes no arguments.
        g_animalIDs.Clear()
        g_animalIDs.Add(CStr(m_animalID))
        If Not animalMilestoneDB.updateAnimalRecordAfterCUDMilestone() Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        g_message = "Intake Record Modified "
        ' g_requestingForm is put back to the value captured at load, just before backwardNav.
        g_requestingForm = m_requestingForm
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' g_message is cleared so no old message shows on the next screen.
        g_message = String.Empty
        Me.Close()
    End Sub
End Class
