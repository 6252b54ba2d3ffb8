''' <summary>
''' Form for adding or editing a single animal type. On load it reads the shared g_mode, g_recordID
''' and g_message globals, and in edit mode it fills the text box from the database. The trimmed
''' text at that point becomes the baseline for change detection. Save validates the text, then adds
''' or updates the record, refreshes the animal type list for g_rescueID, navigates back and closes.
''' Close asks about saving when the text differs from the baseline, and Delete removes the record
''' after an OK/Cancel confirmation.
''' </summary>
Public Class Frm1AnimalType
    Private m_requestingForm As String = String.Empty
    Private m_active As Boolean = False
    Private dsAnimalTypes As New DataSet
    Private m_initialAnimalType As String = String.Empty

    Private Sub Frm1AnimalType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Animal Type"

            SetFormCommonCode()

            ' Any mode other than "addNew" or "edit" loads no record and leaves Delete enabled.
            Select Case g_mode
                Case "addNew"
                    BtnDelete.Enabled = False
                Case "edit"
                    getAnimalType()
                Case Else

            End Select

            TxtboxAnimalType.Select()
            ' This must run after getAnimalType so that the loaded value, not an empty box,
            ' becomes the baseline for CheckForFormChanges.
            SetInitialValues()
            Me.AcceptButton = BtnSave
            BtnSave.Focus()

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalType.Frm1AnimalType_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ' The first four characters of the form name are dropped for the caption, so
        ' "Frm1AnimalType" shows as "AnimalType". A name shorter than four characters would throw
        ' here.
        Dim formName As String = Me.Name.Remove(0, 4)
        Text = myAppName & " - " & myAppVersion & " - " & formName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub SetInitialValues()
        m_initialAnimalType = TxtboxAnimalType.Text.Trim
    End Sub

    ''' <summary>
    ''' Changes are judged on trimmed text only, so adding or removing surrounding spaces does not
    ''' count as a change.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxAnimalType.Text.Trim <> m_initialAnimalType Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub getAnimalType()
        Try
            dsAnimalTypes = animalTypesDB.GetAnimalTypeByID("dtAnimalTypes", g_recordID)
            If Not dsAnimalTypes Is Nothing Then
                If dsAnimalTypes.Tables("dtAnimalTypes").Rows.Count > 0 Then
                    ' A DBNull value shows as an empty box. Only the first row is used if several
                    ' come back.
                    TxtboxAnimalType.Text = IIf(Not IsDBNull(dsAnimalTypes.Tables("dtAnimalTypes").Rows(0)("animalType")), dsAnimalTypes.Tables("dtAnimalTypes").Rows(0).Item("animalType"), String.Empty)
                End If
            End If
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalType.getAnimalType: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error")
            ' After a load failure the box and Save are disabled, so the form can only be closed
            ' or deleted from.
            TxtboxAnimalType.Enabled = False
            BtnSave.Enabled = False
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Dim myReturn As DialogResult
        If CheckForFormChanges() Then
            myReturn = MessageBox.Show("Do you want to save your changes?",
                                     "Are you sure?",
                                     MessageBoxButtons.YesNoCancel,
                                     MessageBoxIcon.Question)
            Select Case myReturn
                Case DialogResult.Yes
                    ' The form closes only if the save passes validation. If the box is empty, the
                    ' form stays open with the prompt shown.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' Discarding clears any pending status message so the caller shows nothing.
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Try
                lblMessage.Text = String.Empty
                g_message = String.Empty
                Dim animalTypeRecord As cAnimalType = New cAnimalType
                animalTypeRecord.animalType = TxtboxAnimalType.Text.Trim
                If g_mode = "addNew" Then
                    Dim addResult As Boolean = animalTypesDB.AddNewAnimalTypes(animalTypeRecord)
                    If addResult = True Then
                        g_message = animalTypeRecord.animalType + " saved"
                        ' In add mode the new record's ID replaces g_recordID, so later screens
                        ' refer to the record just created.
                        g_recordID = animalTypesDB.GetIDJustAssigned()
                    Else
                        g_message = "Error"
                    End If
                Else
                    Dim updateResult As Boolean
                    updateResult = animalTypesDB.UpdateAnimalType(animalTypeRecord)
                    If updateResult = True Then
                        g_message = animalTypeRecord.animalType + " modified"
                    Else
                        g_message = "Error"
                    End If
                End If
                '
                ' reload animaltypes
                '
                animalsDB.GetAnimalTypes(g_rescueID)
            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalType.BtnSave_Click: " & ex.Message & " : " & ex.StackTrace)
                MessageBox.Show("Error")
                ' An exception skips navigation and closing, which keeps the form open with the
                ' typed value intact.
                Return
            End Try
            ' This is outside the Try, so navigation and closing still happen when the save call returns False.
            navigation.backwardNav()
            Me.Close()
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
        Me.AcceptButton = BtnSave
        BtnSave.Focus()
        TxtboxAnimalType.Select()
    End Sub

    Private Function ValidData()
        Dim mode As Integer
        ' Two passes are made over an empty box. Pass 0 colours the label red and then restores
        ' it, and pass 1 colours it red again, shows the prompt and returns False. A non-empty box
        ' skips both branches and returns True.
        For mode = 0 To 1
            If TxtboxAnimalType.Text.Trim.Length = 0 Then
                lblAnimalType.ForeColor = Color.Red
                If mode = 1 Then
                    MessageBox.Show("Animal Type is Required")
                    TxtboxAnimalType.Focus()
                    Return False
                End If
                lblAnimalType.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        '
        ' provide help
        '
        Try
            ' If the help page cannot be opened, the error is reported as an unfinished document
            ' rather than logged.
            System.Diagnostics.Process.Start("https://docs.example/User-Guide-V2/creating_and_managing_animal_types.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim myReturn As DialogResult
        myReturn = MessageBox.Show("Confirm deletion of " + TxtboxAnimalType.Text.Trim,
                                   "Are you sure?",
                                   MessageBoxButtons.OKCancel,
                                   MessageBoxIcon.Question)
        Select Case myReturn
            Case DialogResult.OK
                ' The delete call takes no argument from this form, and its result is not checked
                ' before the "Deleted" message is set.
                animalTypesDB.DeleteAnimalType()
                g_message = TxtboxAnimalType.Text.Trim + " Deleted"
                navigation.backwardNav()
                Me.Close()
                '
                ' reload animal types
                '
                animalsDB.GetAnimalTypes(g_rescueID)
            Case DialogResult.Cancel
        End Select
    End Sub
End Class
