''' <summary>
''' Lets the user add, edit or view one acquisition way name in a single text box, with the
''' behaviour chosen by the shared g_mode value at load. In edit and view modes the stored name is
''' read by g_recordID, and the trimmed text is then kept as the baseline that later change checks
''' compare against. Save checks that the text is not blank, sends a cAcquisitionWay to
''' AcquisitionWaysDB for insert or update, and puts the outcome in g_message. It then steps
''' navigation back and closes the form. Close and text-change handlers compare against the
''' baseline, to prompt about unsaved edits or to set g_formChanged.
''' </summary>
Public Class Frm1AcquisitionWay

    Dim m_requestingForm As String = String.Empty
    Dim dsAcquisitionWays As New DataSet
    ''' <summary>
    ''' Trimmed text captured at the end of load; CheckForFormChanges compares against it.
    ''' </summary>
    Dim m_initialAcquisitionWay As String = String.Empty

    Private Sub Frm1AcquisitionWay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.lblTitle.Text = "Acquisition Way"
            ' Runs before the mode switch, so the title, message and layout are set even if
            ' reading the record fails.
            SetFormCommonCode()
            Select Case g_mode
                Case "addNew"
                    BtnDelete.Enabled = False
                    BtnSave.Enabled = True
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
                Case "edit"
                    GetAcquisitionWays()
                    BtnSave.Enabled = True
                    Me.AcceptButton = BtnSave
                    BtnSave.Focus()
                Case "view"
                    GetAcquisitionWays()
                    Me.TxtboxAcquisitionWay.Enabled = False
                    BtnSave.Enabled = False
                    Me.AcceptButton = BtnClose
                    BtnClose.Focus()
            End Select
            Me.TxtboxAcquisitionWay.Select()

            ' Must follow GetAcquisitionWays; otherwise the loaded name would differ from the
            ' baseline and count as an unsaved change.
            SetInitialValues()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AcquisitionWay.Frm1AcquisitionWay_Load: " & ex.Message & " : " & ex.StackTrace)
            ' After any load failure the text box and Save are disabled, while Close still works.
            Me.TxtboxAcquisitionWay.Enabled = False
            BtnSave.Enabled = False
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        ' Registers this form's name in the shared g_inputForms list.
        g_inputForms.Add(Me.Name)
        'Set icon
        Dim ico As Icon = New Icon(myIcon)
        Me.Icon = ico

        'Set Title Bar text
        Dim sTemp As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & sTemp

        CommonHelper.CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub GetAcquisitionWays()
        Dim tableName As String = "dtAcquisitionWays"
        dsAcquisitionWays = AcquisitionWaysDB.GetAcquisitionWayByID(tableName, g_recordID)
        ' Only the first row is used, and a DBNull column gives an empty string; a missing dataset
        ' or zero rows leaves the text box as it was.
        If dsAcquisitionWays IsNot Nothing AndAlso dsAcquisitionWays.Tables(tableName).Rows.Count > 0 Then
            Me.TxtboxAcquisitionWay.Text = IIf(Not IsDBNull(dsAcquisitionWays.Tables(tableName).Rows(0).Item("acquisitionWay")), dsAcquisitionWays.Tables(tableName).Rows(0).Item("acquisitionWay"), String.Empty)
        End If

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key handling is passed to CommonHelper, with the Close and Save buttons as the targets
        ' it may act on.
        CommonHelper.frmKeyDown(e, Me, Me.BtnClose, Me.BtnSave)
    End Sub

    Private Function ValidData() As Boolean

        ' For blank text, the first pass sets the label red and then back to ControlText, and the
        ' second pass sets it red, shows the message and returns False. Non-blank text skips both
        ' passes and returns True.
        For i As Integer = 0 To 1
            If Me.TxtboxAcquisitionWay.Text.Trim.Length = 0 Then
                lblAcquisitionWay.ForeColor = Color.Red
                If i = 1 Then 'run twice
                    lblMessage.Text = "Acquisition Way is required"
                    Me.TxtboxAcquisitionWay.Focus()
                    Return False
                Else
                    lblAcquisitionWay.ForeColor = System.Drawing.SystemColors.ControlText
                End If
            End If
        Next

        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialAcquisitionWay = Me.TxtboxAcquisitionWay.Text.Trim
    End Sub

    Private Function CheckForFormChanges()

        ' Comparing trimmed text means edits that only add or remove outer spaces, such as "Gift "
        ' against "Gift", count as no change.
        If TxtboxAcquisitionWay.Text.Trim <> m_initialAcquisitionWay Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Dim result As DialogResult
            result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    ' Yes runs the full save; if validation fails there, the form stays open
                    ' showing the message.
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    ' No discards the edits and clears g_message before closing.
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    'do nothing - form should be active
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

        Try
            Dim result As Boolean

            lblMessage.Text = String.Empty : g_message = String.Empty
            Dim acquisitionWay As New cAcquisitionWay()
            acquisitionWay.acquisitionWay = Me.TxtboxAcquisitionWay.Text.Trim

            ' Any mode other than "addNew" goes to update, and the object carries only the trimmed
            ' name.
            If g_mode = "addNew" Then
                result = AcquisitionWaysDB.AddNewAcquisitionWay(acquisitionWay)
                If result Then
                    ' A successful insert of "Purchase" leaves g_message as "Purchase saved". A
                    ' False result sets "Error", but the form still navigates back and closes,
                    ' because only an exception exits early.
                    g_message = acquisitionWay.acquisitionWay & " saved"
                Else
                    g_message = "Error"
                End If
            Else
                result = AcquisitionWaysDB.UpdateAcquisitionWay(acquisitionWay)
                If result Then
                    g_message = acquisitionWay.acquisitionWay & " modified"
                Else
                    g_message = "Error"
                End If
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AcquisitionWay.BtnSave_Click: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error")
            ' After an exception the form stays open and navigation is skipped.
            Exit Sub
        End Try

        navigation.backwardNav()

        Me.Close()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Both messages are cleared first, and any failure to open the guide shows a message box
        ' instead.
        lblMessage.Text = String.Empty : g_message = String.Empty
        Try
            Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_animal_acquisition_ways.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Sub Control_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtboxAcquisitionWay.TextChanged
        ' Only sets g_formChanged to True; this handler never resets it to False.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        Dim result As DialogResult
        result = MessageBox.Show("Confirm deletion of " & Me.TxtboxAcquisitionWay.Text.Trim, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

        Select Case result
            ' Deletion runs only on OK, and it reports the trimmed text box contents before
            ' navigating back and closing, as save does.
            Case Windows.Forms.DialogResult.OK
                'Delete Record
                AcquisitionWaysDB.DeleteAcquisitionWay()
                g_message = Me.TxtboxAcquisitionWay.Text.Trim & " Deleted"
                navigation.backwardNav()
                Me.Close()
            Case Windows.Forms.DialogResult.Cancel
                'do nothing - form should be active
        End Select

    End Sub
End Class
