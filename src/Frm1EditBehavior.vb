''' <summary>
''' Changes the Yes/No and comment of one recorded behaviour (animalBehaviors_Table row
''' g_recordID), then returns to the requesting screen.
''' </summary>
Public Class Frm1EditBehavior
    ''' <summary>
    ''' Copy of g_requestingForm, taken at load.
    ''' </summary>
    Private m_requestingForm As String = String.Empty

    Private Sub Frm1EditBehavior_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Edit Behavior"
            SetFormCommonCode()
            GetInfo()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1EditBehavior.Frm1EditBehavior_Load: " & ex.Message & " : " & ex.StackTrace)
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
        ' The behaviour is loaded by g_recordID, which the opener set.
        Dim ds As DataSet = behaviorDB.GetBehavior("dtBehavior", g_recordID)
        If ds Is Nothing OrElse ds.Tables("dtBehavior").Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = ds.Tables("dtBehavior").Rows(0)
        ' A DBNull behaviour name shows as empty.
        lblBehavior.Text = IIf(IsDBNull(row("behavior")), String.Empty, row("behavior"))
        Dim yesOrNo As String = IIf(IsDBNull(row("yesOrNo")), String.Empty, row("yesOrNo"))
        ' Only the exact texts "True" and "False" check a button. Any other value, or DBNull,
        ' leaves both unchecked.
        rbYes.Checked = (yesOrNo = "True")
        rbNo.Checked = (yesOrNo = "False")
        TxtboxComments.Text = IIf(IsDBNull(row("notes")), String.Empty, row("notes"))
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' A save needs at least one of these: Yes, No or a comment.
        If Not rbYes.Checked AndAlso Not rbNo.Checked AndAlso TxtboxComments.Text.Trim.Length = 0 Then
            lblMessage.Text = "You must indicate yes or no or put in comments"
            TxtboxComments.Focus()
            Return False
        End If
        ' The comment limit counts the trimmed text, so outer spaces do not count against the 20
        ' characters.
        If TxtboxComments.Text.Trim.Length > 20 Then
            lblMessage.Text = "Comments cannot exceed 20 characters"
            TxtboxComments.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If
        Dim animalBehavior As New cSingleAnimalBehavior
        ' With only a comment given, yesOrNo is not assigned here and keeps whatever a new
        ' cSingleAnimalBehavior holds.
        If rbYes.Checked Then
            animalBehavior.yesOrNo = "True"
        ElseIf rbNo.Checked Then
            animalBehavior.yesOrNo = "False"
        End If
        animalBehavior.notes = TxtboxComments.Text.Trim
        ' The row is read through behaviorDB and written through singleAnimalBehaviorsDB, both
        ' keyed by g_recordID.
        If Not singleAnimalBehaviorsDB.UpdateAnimalBehavior(animalBehavior, g_recordID) Then
            MessageBox.Show("Error occurred modifying record", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The message is set before backwardNav, so the returning screen can show it.
        g_message = "Behavior modified"
        backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' g_message is cleared so no old message shows on the next screen.
        g_message = String.Empty
        Me.Close()
    End Sub

End Class
