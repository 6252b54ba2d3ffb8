''' <summary>
''' Provides a single-field dialog for adding, editing or deleting one volunteer interest record,
''' steered by the shared globals g_mode, g_recordID, g_requestingForm and g_message. On load it
''' applies the common form setup and, in "edit" mode, fills the text box from the database. It then
''' snapshots the trimmed text so later change checks compare against what was loaded. Save
''' validates the text, then adds or updates through volunteerDB depending on g_mode, leaves a
''' status text in g_message for the next form, and navigates back before closing. Close asks about
''' unsaved changes when the text differs from the snapshot, and delete confirms before calling
''' volunteerDB.
''' </summary>
Public Class Frm1VolunteerActivity
    ''' <summary>
    ''' Copy of g_requestingForm taken during load by SetFormCommonCode.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    Private dsVolunteerActivities As New DataSet
    ''' <summary>
    ''' Baseline trimmed text recorded by SetInitialValues and compared by CheckForFormChanges.
    ''' </summary>
    Private m_initialVolunteerInterest As String = String.Empty

    Private Sub Frm1VolunteerActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Volunteer Activity"
            SetFormCommonCode()

            Dim mode As String = g_mode
            ' Any mode other than "addNew" or "edit" leaves delete enabled and loads nothing.
            Select Case mode
                Case "addNew"
                    BtnDelete.Enabled = False
                Case "edit"
                    GetVolunteerActivities()
            End Select
            TxtboxVolunteerInterest.Select()
            ' Runs after GetVolunteerActivities so the loaded value becomes the baseline; taken
            ' earlier, the loaded text would count as an unsaved change on close.
            Me.SetInitialValues()
            Me.AcceptButton = BtnSave
            BtnSave.Focus()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1VolunteerActivity.Frm1VolunteerActivity_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        'Add to list of input forms being used
        g_inputForms.Add(Me.Name)

        'Set form icon 
        Dim frmIcon As New Icon(My.Resources.myIcon) 'Set form icon
        Me.Icon = frmIcon

        'Set form text
        Dim formTextToSet As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formTextToSet
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub GetVolunteerActivities()
        Try
            dsVolunteerActivities = volunteerDB.GetVolunteerInterestPossibilityByID("dtVolunteerActivities", CInt(g_recordID))
            ' Only the first returned row is used, and a database null interest becomes an empty
            ' string; any exception shows a generic message and leaves the box as it was.
            If Not dsVolunteerActivities Is Nothing AndAlso dsVolunteerActivities.Tables("dtVolunteerActivities").Rows.Count > 0 Then
                TxtboxVolunteerInterest.Text = IIf(Not IsDBNull((dsVolunteerActivities.Tables("dtVolunteerActivities").Rows(0)("interest"))),
                                    dsVolunteerActivities.Tables("dtVolunteerActivities").Rows(0)("interest"), String.Empty)

            End If
        Catch ex As Exception
            MessageBox.Show("Error")
        End Try
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        Dim i As Integer
        ' Text that trims to length 0, e.g. "   ", turns the label red on both passes, and on pass
        ' i = 1 sets the message, focuses the box and returns False; non-blank text skips the body
        ' in both passes and returns True.
        For i = 0 To 1
            If TxtboxVolunteerInterest.Text.Trim.Length = 0 Then
                lblvolunteerInterest.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Volunteer interest is required"
                    TxtboxVolunteerInterest.Focus()
                    Return False
                End If
                lblvolunteerInterest.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialVolunteerInterest = TxtboxVolunteerInterest.Text.Trim
    End Sub

    ''' <summary>
    ''' True only when the trimmed text differs from the snapshot, so "Gardening  " against a
    ''' snapshot of "Gardening" counts as unchanged.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxVolunteerInterest.Text.Trim <> m_initialVolunteerInterest Then Return True
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Dim response = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case response
                ' Routes through save, which validates first and returns without closing if the
                ' text is blank.
                Case Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    'just return
            End Select
            ' Returning here means the requesting form is not closed after any of the three
            ' answers.
            Return
        End If

        'Close the modal form
        Me.Close()
        'Below is a modal form intially launched from the menu form so just close the form and nav back
        'Establish that listing form is a menu form so navigate back to the menu form
        For Each frm In My.Application.OpenForms
            If frm.Name = g_requestingForm Then
                frm.Close()
                backNav(g_requestingForm)
                Return
            End If
        Next
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If (Not ValidData()) Then
            Return
        End If

        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Any mode other than "addNew", including "edit", takes the update path.
            Select Case g_mode
                Case "addNew"
                    Dim newVolunteerInterestPossibility As New cVolunteerInterestPossibility
                    newVolunteerInterestPossibility.interest = TxtboxVolunteerInterest.Text.Trim
                    Dim NewsavedOk As Boolean = volunteerDB.AddNewVolunteerInterestPossibility(newVolunteerInterestPossibility)
                    If NewsavedOk Then
                        ' g_message carries the status text to whichever form backwardNav shows
                        ' next.
                        g_message = newVolunteerInterestPossibility.interest & " saved"
                    Else
                        g_message = "Error"
                    End If

                Case Else
                    Dim volunteerInterestPossibility As New cVolunteerInterestPossibility
                    volunteerInterestPossibility.interest = TxtboxVolunteerInterest.Text.Trim
                    Dim savedOk As Boolean = volunteerDB.UpdateVolunteerActivities(volunteerInterestPossibility)
                    If savedOk Then
                        g_message = volunteerInterestPossibility.interest & " modified"
                    Else
                        g_message = "Error"
                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show("Error")
        End Try
        backwardNav()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if wired elsewhere; it switches to edit mode and
    ''' re-enables the text box.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
        g_mode = "edit"
        TxtboxVolunteerInterest.Enabled = True
        Me.AcceptButton = BtnSave
        BtnSave.Focus()
        TxtboxVolunteerInterest.Select()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Opens the help page with the system's default handler; any failure to start it shows
            ' a message instead.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_volunteer_activities.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxVolunteerInterest.TextChanged
        ' Only sets the shared flag; nothing in this form clears it when the text returns to its
        ' baseline.
        If CheckForFormChanges() Then g_formChanged = True
    End Sub

    Private Sub BtnDelete_Click_1(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim response As System.Windows.Forms.DialogResult = MessageBox.Show("Confirm deletion of " & TxtboxVolunteerInterest.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Select Case response
            Case DialogResult.OK
                ' The status text below is set after this call without examining any result from
                ' it.
                volunteerDB.deleteVolunteerActivity()
                g_message = TxtboxVolunteerInterest.Text.Trim & " Deleted"
                backwardNav()
                Me.Close()
            Case DialogResult.Cancel
                Return
        End Select

    End Sub

End Class
