''' <summary>
''' Edits or creates one city auto-complete record (abbreviation, city, state and zip), choosing
''' between the two by the shared g_mode flag. On load the form picks up shared settings and, in
''' edit mode, fills the text boxes from the current record, after which the trimmed field values
''' are captured as a baseline. That baseline drives change detection, which feeds both the shared
''' g_formChanged flag and the save prompt shown on close. Saving validates the three required
''' fields, writes through autoCompleteDB as an update or an insert, leaves g_message for the next
''' form, then navigates back and closes.
''' </summary>
Public Class Frm1AutoComplete
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Baseline values captured by SetInitialValues once loading is done; CheckForFormChanges
    ''' compares against them.
    ''' </summary>
    Dim m_initialCityAbbrev As String = String.Empty
    Dim m_initialCity As String = String.Empty
    Dim m_initialState As String = String.Empty
    Dim m_initialZip As String = String.Empty

    Private Sub Frm1AutoComplete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Auto Complete - City"
            '**************************************************************************************
            Call SetFormCommonCode()

            '**************************************************************************************

            If (g_mode = "edit") Then
                Call GetInfo()
            ElseIf (g_mode = "addNew") Then
                BtnDelete.Enabled = False
            End If
            ' SetInitialValues must run after GetInfo so the baseline holds the loaded record;
            ' otherwise closing an untouched edit form would prompt to save.
            TxtboxCityAbbrev.Select()
            Me.AcceptButton = BtnSave
            BtnSave.Focus()
            Call SetInitialValues()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AutoComplete.Frm1AutoComplete_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()


        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message
        ' Records this form's name in the shared g_inputForms list.
        g_inputForms.Add(Me.Name)
        Dim ico As New Icon(myIcon)
        Me.Icon = ico

        Dim tempText As String = Me.Name
        ' Drops the first four characters of the form name, so "Frm1AutoComplete" becomes
        ' "AutoComplete" in the title bar; a name shorter than four characters would throw here.
        tempText = tempText.Remove(0, 4)
        Me.Text = myAppName + " - " + myAppVersion + " - " + tempText

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The close and save buttons are the only ones passed to the shared key handler; every
        ' other button slot is Nothing.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Makes two passes. On the first pass (i = 0) it turns every empty required label red and
    ''' resets filled ones, without returning. On the second pass it stops at the first empty field,
    ''' in the order abbreviation, city, state. For example, with city and state blank, both labels
    ''' turn red, the message reads "City field is required" and focus goes to the city box. Zip is
    ''' never checked.
    ''' </summary>
    Private Function ValidData() As Boolean

        ' loop to change mandatory fields label color back to default and focus to the critical user control.
        For i As Integer = 0 To 1 Step 1
            If TxtboxCityAbbrev.Text.Trim = String.Empty Then
                lblCityAbbreviation.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "City Abbreviation field is required"
                    TxtboxCityAbbrev.Focus()
                    Return False
                End If
            Else
                lblCityAbbreviation.ForeColor = SystemColors.ControlText
            End If

            If TxtboxCity.Text.Trim = String.Empty Then
                lblCity.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "City field is required"
                    TxtboxCity.Focus()
                    Return False
                End If
            Else
                lblCity.ForeColor = SystemColors.ControlText
            End If
            If TxtboxState.Text.Trim = String.Empty Then
                lblState.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "State field is required"
                    TxtboxState.Focus()
                    Return False
                End If
            Else
                lblState.ForeColor = SystemColors.ControlText
            End If
        Next

        Return True
    End Function
    Private Sub SetInitialValues()

        m_initialCityAbbrev = TxtboxCityAbbrev.Text.Trim
        m_initialCity = TxtboxCity.Text.Trim
        m_initialState = TxtboxState.Text.Trim
        m_initialZip = TxtboxZip.Text.Trim

    End Sub
    ''' <summary>
    ''' Returns True at the first trimmed field that differs from its baseline, so adding or
    ''' removing only surrounding spaces does not count as a change.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxCityAbbrev.Text.Trim <> m_initialCityAbbrev Then
            Return True
        ElseIf TxtboxCity.Text.Trim <> m_initialCity Then
            Return True
        ElseIf TxtboxState.Text.Trim <> m_initialState Then
            Return (True)
        ElseIf TxtboxZip.Text.Trim <> m_initialZip Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub GetInfo()
        ' Reads only the first row of table "dtCity", and each DBNull column becomes an empty
        ' string. If there is no row, the exception is caught by the Load handler, which logs it.
        Dim dSInfo As DataSet = autoCompleteDB.getCityRec("dtCity")

        If Not (IsDBNull(dSInfo.Tables("dtCity").Rows(0).Item("cityAbbrev"))) Then
            TxtboxCityAbbrev.Text = CStr(dSInfo.Tables("dtCity").Rows(0).Item("cityAbbrev"))
        Else
            TxtboxCityAbbrev.Text = String.Empty
        End If
        If Not (IsDBNull(dSInfo.Tables("dtCity").Rows(0).Item("city"))) Then
            TxtboxCity.Text = CStr(dSInfo.Tables("dtCity").Rows(0).Item("city"))
        Else
            TxtboxCity.Text = String.Empty
        End If

        If Not (IsDBNull(dSInfo.Tables("dtCity").Rows(0).Item("state"))) Then
            TxtboxState.Text = CStr(dSInfo.Tables("dtCity").Rows(0).Item("state"))
        Else
            TxtboxState.Text = String.Empty
        End If

        If Not (IsDBNull(dSInfo.Tables("dtCity").Rows(0).Item("zip"))) Then
            TxtboxZip.Text = CStr(dSInfo.Tables("dtCity").Rows(0).Item("zip"))
        Else
            TxtboxZip.Text = String.Empty
        End If

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Choosing Yes hands off to BtnSave_Click, which closes the form only when validation
        ' passes; otherwise the form stays open showing the validation message.
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?",
                                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Case DialogResult.Yes
                    BtnSave_Click(sender, e)

                Case DialogResult.No
                    ' Clears the shared message so the next form does not show a stale status.
                    g_message = String.Empty
                    Me.Close()

                Case DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()

        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If ValidData() Then
            Dim cAC As New cAutoComplete
            cAC.cityAbbrev = TxtboxCityAbbrev.Text.Trim
            cAC.city = TxtboxCity.Text.Trim
            cAC.state = TxtboxState.Text.Trim
            cAC.zip = TxtboxZip.Text.Trim

            If g_mode = "edit" Then
                autoCompleteDB.updateCityRec(cAC)
                g_message = "City modified"
            Else
                autoCompleteDB.AddCityRec(cAC)
                ' Called after an insert; this form does not use its return value.
                autoCompleteDB.GetLastRecordEntered("dtCity")
                g_message = "City saved"
            End If
            ' Navigation back is triggered before this form closes, with g_message already set for
            ' the destination form.
            navigation.backwardNav()
            Me.Close()

        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty

        Select Case MessageBox.Show("Please Confirm Deletion of this City(s)", "Are you sure?",
                                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                ' g_mode is switched to "delete" before the delete call and is not restored
                ' afterward.
                g_mode = "delete"
                autoCompleteDB.DeleteCityRec()
                g_message = "City(s) Deleted"
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.Cancel
                Exit Sub
        End Select
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Opens the help page with the system's default handler; any failure is reported to
            ' the user rather than propagated.
            System.Diagnostics.Process.Start("https://www.userguide.example/User-Guide-V2/creating_and_managing_auto_completes___cities.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxCityAbbrev.TextChanged,
        TxtboxCity.TextChanged, TxtboxState.TextChanged, TxtboxZip.TextChanged
        ' Only ever sets the shared flag to True, so undoing an edit does not clear it.
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub
End Class
