''' <summary>
''' Lets the user add, view or edit one animal health procedure for the current animal type, and
''' save or delete it. Shared globals drive it: the mode, record ID, animal type and message are
''' read when the form loads. In edit mode the form fills itself from the database before the
''' baseline text is recorded. That baseline lets Close and TextChanged detect unsaved edits. Save
''' and Delete put the result text into the shared message, step the navigation back and close the
''' form.
''' </summary>
Public Class Frm1HealthProcedure
    Private m_requestingForm As String = String.Empty
    Private dsHealthProcedure As DataSet = New DataSet
    Private m_initialProcedure As String = String.Empty

    Private Sub Frm1HealthProcedure_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Animal Health Procedure"
            SetFormCommonCode()

            ' Only "addNew" and "edit" are handled; any other mode leaves Delete enabled and skips
            ' loading.
            Select Case g_mode
                Case "addNew"
                    BtnDelete.Enabled = False
                Case "edit"
                    getHealthProcedure()
            End Select

            TxtboxAnimalHealthProcedure.Select()
            ' Must run after getHealthProcedure so the baseline holds the loaded text and the form
            ' does not look changed at once.
            SetInitialValues()
            ' Set after the edit-mode load because getHealthProcedure can overwrite g_animalType.
            lblAnimalTypeValue.Text = g_animalType

            AcceptButton = BtnSave
            BtnSave.Focus()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1HealthProcedure.Frm1HealthProcedure_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_objectIdentification
        ' Copies the globals into the form at load time, so later changes to them do not affect
        ' this form.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Dim ico As New Icon(myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name, so "Frm1HealthProcedure" becomes
        ' "HealthProcedure"; a name shorter than four characters would throw.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formName
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub getHealthProcedure()

        Try
            dsHealthProcedure = healthProceduresDB.GetProceduresByID("dtProcedures", g_recordID)
            If Not dsHealthProcedure Is Nothing Then
                ' On no matching row the textbox stays empty and g_animalType keeps its earlier
                ' value.
                If dsHealthProcedure.Tables("dtProcedures").Rows.Count > 0 Then
                    g_animalType = IIf(Not IsDBNull(dsHealthProcedure.Tables("dtProcedures").Rows(0).Item("animalType")), dsHealthProcedure.Tables("dtProcedures").Rows(0).Item("animalType"), String.Empty)
                    TxtboxAnimalHealthProcedure.Text = IIf(Not IsDBNull(dsHealthProcedure.Tables("dtProcedures").Rows(0).Item("proced")), dsHealthProcedure.Tables("dtProcedures").Rows(0).Item("proced"), String.Empty)
                End If
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1HealthProcedure.getHealthProcedure: " & ex.Message & " : " & ex.StackTrace)
            ' A failed load locks the input and Save so a partial record cannot be written back.
            TxtboxAnimalHealthProcedure.Enabled = False
            BtnSave.Enabled = False
            MessageBox.Show("Error")
        End Try

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' Two passes: on the first an empty field turns the label red and back again; on the
        ' second it turns red, shows the message and returns False. Text that is not blank returns
        ' True without touching the label colour.
        For iCtr = 0 To 1
            If TxtboxAnimalHealthProcedure.Text.Trim().Length = 0 Then
                lblHealthProcedure.ForeColor = Color.Red
                If iCtr = 1 Then
                    lblMessage.Text = "Animal health procedure is required"
                    TxtboxAnimalHealthProcedure.Focus()
                    Return False
                End If
                lblHealthProcedure.ForeColor = SystemColors.ControlText
            End If

        Next
        Return True
    End Function

    Private Sub SetInitialValues()

        m_initialProcedure = TxtboxAnimalHealthProcedure.Text.Trim

    End Sub
    Private Function CheckForFormChanges()
        ' Compares trimmed text, so adding or removing only outer spaces does not count as a
        ' change.
        If TxtboxAnimalHealthProcedure.Text.Trim <> m_initialProcedure Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes    ' User chose Yes.
                    ' Save validates first; if the field is blank the form stays open with the
                    ' error shown.
                    BtnSave_Click(sender, e)
                Case DialogResult.No    ' User chose No.
                    ' Cleared so the calling form shows no stale message after changes are
                    ' discarded.
                    g_message = String.Empty
                    Me.Close()
                ' Cancel leaves the form open with the edits intact.
                Case DialogResult.Cancel    ' User chose Cancel.
            End Select

        Else
            Me.Close()
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then
            Exit Sub
        End If
        Dim success As Boolean = False
        Dim objHealthProcedure As New cAnimalHealthProcedure

        ' The record carries only the animal type and trimmed text; no record ID is set here.
        objHealthProcedure.animal = g_animalType
        objHealthProcedure.procedure = TxtboxAnimalHealthProcedure.Text.Trim


        If g_mode = "addNew" Then
            success = healthProceduresDB.AddNewProcedure(objHealthProcedure)
            If success Then
                g_message = (objHealthProcedure.procedure & " saved")
            Else
                g_message = "Error"
            End If
        Else
            success = healthProceduresDB.UpdateProcedure(objHealthProcedure)
            If success Then
                g_message = (objHealthProcedure.procedure & " modified")
            Else
                g_message = "Error"
            End If
        End If

        ' Runs whether or not the database call succeeded; the outcome reaches the caller only
        ' through g_message.
        navigation.backwardNav()
        Me.Close()

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
        ' Turns the text input and Save back on, for example after a failed load disabled them.
        g_mode = "edit"
        TxtboxAnimalHealthProcedure.Enabled = True
        BtnSave.Enabled = True
        AcceptButton = BtnSave
        BtnSave.Focus()
        TxtboxAnimalHealthProcedure.Select()
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://docs.shelterapp.example/User-Guide-V2/creating_and_managing_health_procedures.htm")
        Catch ex As Exception
            ' Any failure to open the help page is reported with this one message.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Public Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxAnimalHealthProcedure.TextChanged

        If CheckForFormChanges() Then
            ' The flag is only ever set here, never cleared, so reverting the text still leaves it
            ' True.
            g_formChanged = True
        End If

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Select Case MessageBox.Show("Confirm deletion of " & TxtboxAnimalHealthProcedure.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK    ' User chose OK.
                ' The call gets no argument, so the record to delete is not passed from this form.
                healthProceduresDB.DeleteProcedure()
                g_message = (TxtboxAnimalHealthProcedure.Text.Trim & " Deleted")
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel
        End Select
    End Sub
End Class
