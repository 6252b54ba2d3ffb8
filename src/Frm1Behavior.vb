''' <summary>
''' Provides a form for adding, editing or deleting one animal behavior, trait or characteristic for
''' the animal type held in g_animalType. Load reads the shared globals g_mode, g_recordID and
''' g_requestingForm; in edit mode it fills the text box from the database before recording the
''' trimmed text as the baseline that CheckForFormChanges compares against. Save, delete and close
''' all end by setting g_message for the next form and calling navigation.backwardNav before
''' closing. Closing with unsaved edits asks whether to save first.
''' </summary>
Public Class Frm1Behavior

    Private m_requestingForm As String = String.Empty
    Private dsBehaviors As New DataSet
    Private m_initialBehavior As String = String.Empty

    Private Sub Frm1Behavior_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            lblTitle.Text = "Animal Behavior, Trait, or Characteristic"
            SetFormCommonCode()

            Select Case g_mode

                Case "addNew"
                    BtnDelete.Enabled = False

                Case "edit"
                    getBehavior()

            End Select

            TxtboxAnimalBehavior.Select()

            ' The baseline is taken only after getBehavior has filled the text box, so an unedited
            ' record does not count as changed when the form closes.
            SetInitialValues()

            'Get value from High level form
            lblAnimalTypeValue.Text = g_animalType

            AcceptButton = BtnSave
            BtnSave.Focus()

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Behavior.Frm1Behavior_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        Me.lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Me.Icon = Icon

        Dim formName As String = Me.Name
        ' This drops the first four characters of the form name for the title bar, so
        ' "Frm1Behavior" becomes "Behavior".
        formName = formName.Remove(0, 4)
        Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)

    End Sub

    Private Sub getBehavior()

        Try

            ' The record id comes from the global g_recordID, which must hold a numeric value
            ' because CInt throws otherwise.
            dsBehaviors = behaviorDB.GetBehaviorsById("dtBehaviors", CInt(g_recordID))

            If dsBehaviors IsNot Nothing Then
                If dsBehaviors.Tables("dtBehaviors").Rows.Count > 0 Then
                    ' A DBNull column becomes an empty string rather than failing in CStr.
                    g_animalType = CStr(IIf(Not IsDBNull(dsBehaviors.Tables("dtBehaviors").Rows(0).Item("animal")), dsBehaviors.Tables("dtBehaviors").Rows(0).Item("animal"), String.Empty))
                    TxtboxAnimalBehavior.Text = CStr(IIf(Not IsDBNull(dsBehaviors.Tables("dtBehaviors").Rows(0).Item("behavior")), dsBehaviors.Tables("dtBehaviors").Rows(0).Item("behavior"), String.Empty))
                End If
            End If

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Behavior.getBehavior: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error")
            ' If loading fails, the form is locked so a partial or empty record cannot be saved
            ' over or deleted.
            TxtboxAnimalBehavior.ReadOnly = True
            BtnSave.Enabled = False
            BtnDelete.Enabled = False
        End Try

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    Private Function ValidData() As Boolean

        Dim countControls As Integer

        ' If the text is blank, pass 0 turns the label red and then resets it. Pass 1 turns it red
        ' again, shows the message, focuses the box and returns False. If the text is not blank,
        ' both passes do nothing and the function returns True.
        For countControls = 0 To 1
            If TxtboxAnimalBehavior.Text.Trim.Length = 0 Then
                lblAnimalBehavior.ForeColor = Color.Red
                If countControls = 1 Then
                    lblMessage.Text = "Animal behavior is required"
                    TxtboxAnimalBehavior.Focus()
                    Return False
                End If
                lblAnimalBehavior.ForeColor = SystemColors.ControlText
            End If
        Next

        Return True

    End Function

    Private Sub SetInitialValues()

        m_initialBehavior = TxtboxAnimalBehavior.Text.Trim

    End Sub

    Private Function CheckForFormChanges()

        ' Both sides are trimmed, so adding only leading or trailing spaces does not count as a
        ' change.
        If TxtboxAnimalBehavior.Text.Trim <> m_initialBehavior Then
            Return True
        End If

        Return False

    End Function


    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    ' Answering Yes runs the normal save. If validation fails there, the form
                    ' stays open with the error shown.
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    ' This clears any message so that discarding changes leaves nothing to report
                    ' on the previous form.
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        lblMessage.Text = String.Empty
        If ValidData() Then

            Dim rc As Boolean = False
            Dim newBehavior As New cBehavior

            newBehavior.animal = g_animalType
            newBehavior.behavior = TxtboxAnimalBehavior.Text.Trim

            ' Any mode other than "addNew" is treated as an update.
            If g_mode = "addNew" Then

                rc = behaviorDB.addNewBehavior(newBehavior)
                If rc = True Then
                    ' g_message is read by the form shown after backwardNav, so success and
                    ' failure are both reported there.
                    g_message = newBehavior.behavior & " saved"
                Else
                    g_message = "Error"
                End If

            Else

                rc = behaviorDB.UpdateBehavior(newBehavior)
                If rc = True Then
                    g_message = newBehavior.behavior & " modified"
                Else
                    g_message = "Error"
                End If
            End If

            ' Navigation and closing happen after a failed database call too, once validation has
            ' passed.
            navigation.backwardNav()
            Me.Close()

        End If

    End Sub

    Private Sub BtnExplainer_Click(sender As Object, e As EventArgs)

        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxAnimalBehavior.TextChanged

        If CheckForFormChanges() Then
            ' This handler only ever sets the flag to True. Reverting the text to its original
            ' value does not clear it.
            g_formChanged = True
        End If

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://www.userguide.example/ZALRINIX-User-Guide-V2/creating_and_managing_animal_behaviors__traits____characteristics.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        lblMessage.Text = String.Empty

        ' The confirmation uses the trimmed text, which is also reused in the deletion message.
        Select Case MessageBox.Show("Confirm deletion of " & TxtboxAnimalBehavior.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK

                behaviorDB.deleteBehavior()
                g_message = TxtboxAnimalBehavior.Text.Trim & " Deleted"
                navigation.backwardNav()
                Me.Close()

            Case DialogResult.Cancel
                ' Only OK proceeds with the deletion. Cancel leaves the form open and unchanged.
                Exit Sub

        End Select

    End Sub

End Class
