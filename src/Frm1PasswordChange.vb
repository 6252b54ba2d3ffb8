''' <summary>
''' A password-and-contact editor for the current user: on load it fills the text boxes from the row
''' returned by userDB.GetUserByUserId, snapshots the trimmed values into the m_ fields, and leaves
''' only the user ID locked. Save runs ValidData's two-pass check, copies the boxes into a cUser for
''' userDB.UpdatePassword, sets g_message and navigates back. Close compares the boxes against the
''' snapshot and offers to save if anything differs. Shared globals link it to other forms:
''' g_requestingForm and g_message are read on load, and g_message is cleared or set on exit.
''' </summary>
Public Class Frm1PasswordChange
    ' user cannot change their userId and isDirector must be changed in Frm1UserSecurity
    ' this will be stored in tblUser
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Snapshot of the trimmed values taken once loading finishes; CheckForFormChanges compares the
    ''' boxes against these fields to detect edits.
    ''' </summary>
    Dim m_name As String = String.Empty
    Dim m_phone As String = String.Empty
    Dim m_email As String = String.Empty
    Dim m_password As String = String.Empty
    Dim m_confirm As String = String.Empty

    Private Sub Frm1PasswordChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Password Change"

            ' This must run before the Frm1Login test below, because it is what copies
            ' g_requestingForm into m_requestingForm.
            SetFormCommonCode()

            ' set initial values
            GetInfo()
            disableControls()

            'figure out if called from login failure or Change password menu option
            If (m_requestingForm = "Frm1Login") Then

                lblPassword.Text = "New Password"

            End If

            ' Together with disableControls, this leaves TxtboxUserID as the only disabled box, so
            ' the user ID is shown but cannot be edited.
            TxtboxName.Enabled = True
            TxtboxPhone.Enabled = True
            TxtboxEmail.Enabled = True
            TxtboxPassword.Enabled = True
            TxtboxConfirm.Enabled = True

            TxtboxPassword.Select()

            ' The snapshot is taken after GetInfo, so a form that is closed untouched reports no
            ' changes.
            SetInitialValues()

            BtnSave.Focus()
            AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1PasswordChange.Frm1PasswordChange_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Width

        lblObjectIdentification.Text = g_objectIdentification
        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        g_inputForms.Add(Name)

        ' Set the caption of the form. 
        Dim newIcon As New Icon(My.Resources.myIcon)
        Me.Icon = newIcon
        Dim formName As String = Name
        ' Strips the first four characters of the form name for the caption, so
        ' "Frm1PasswordChange" becomes "PasswordChange". A name shorter than four characters
        ' throws, and the exception is caught in Load.
        formName = formName.Remove(0, 4)
        Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        CommonHelper.CommonControlLocationOne(lblTitle,
                                         lblMessage,
                                         Me)

        CommonHelper.setControlsOne(Me)
    End Sub
    Private Sub GetInfo()
        Dim ds As DataSet
        ds = userDB.GetUserByUserId("dtUser")
        TxtboxName.Text = ds.Tables("dtUser").Rows(0).Item("userName")
        TxtboxPhone.Text = ds.Tables("dtUser").Rows(0).Item("phone")
        TxtboxEmail.Text = ds.Tables("dtUser").Rows(0).Item("email")
        TxtboxUserID.Text = ds.Tables("dtUser").Rows(0).Item("userID")
        TxtboxPassword.Text = ds.Tables("dtUser").Rows(0).Item("userPassword")
        TxtboxConfirm.Text = ds.Tables("dtUser").Rows(0).Item("userPassword")

    End Sub
    Private Sub disableControls()

        TxtboxName.Enabled = False
        TxtboxPhone.Enabled = False
        TxtboxEmail.Enabled = False
        TxtboxUserID.Enabled = False
        TxtboxPassword.Enabled = False
        TxtboxConfirm.Enabled = False

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Hands key handling to a shared helper, passing BtnClose and BtnSave and Nothing for the
        ' unused button slots.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    Private Function ValidData() As Boolean
        ' ** validate data entry here
        For i = 0 To 1
            If TxtboxName.Text.Trim.Length = 0 Then            ' Name
                lblName.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Name is required"
                    TxtboxName.Focus()
                    Return False
                End If
            Else
                lblName.ForeColor = SystemColors.ControlText
            End If

            ' password
            Select Case TxtboxPassword.Text.Trim.Length
                Case = 0
                    lblPassword.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "Password is required"
                        TxtboxPassword.Focus()
                        Return False
                    End If
                Case 1 To 15
                    lblPassword.ForeColor = SystemColors.ControlText
                Case Is > 15
                    If i = 1 Then
                        lblMessage.Text = "Password is limited to 15 characters"
                        TxtboxPassword.Focus()
                        Return False
                    End If

            End Select

            '  confirm
            If TxtboxConfirm.Text.Trim.Length = 0 Then
                lblConfirmPassword.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Password Confirmation is required"
                    TxtboxConfirm.Focus()
                    Return False

                End If
            Else
                lblConfirmPassword.ForeColor = SystemColors.ControlText
                ' check to see if confirm and password are the same
                If TxtboxConfirm.Text <> TxtboxPassword.Text Then
                    lblConfirmPassword.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "Password and Password Confirmation are different"
                        TxtboxConfirm.Focus()
                        Return False
                    End If
                Else
                    lblConfirmPassword.ForeColor = SystemColors.ControlText
                End If
            End If

        Next

        Return True
    End Function
    Private Sub SetInitialValues()

        m_name = TxtboxName.Text.Trim()
        m_phone = TxtboxPhone.Text.Trim()
        m_email = TxtboxEmail.Text.Trim()
        m_password = TxtboxPassword.Text.Trim()
        m_confirm = TxtboxConfirm.Text.Trim

    End Sub

    Private Function CheckForFormChanges()
        'if current form values are different from initial values, return true, else false

        If TxtboxName.Text.Trim <> m_name Then Return True
        If TxtboxPhone.Text.Trim <> m_phone Then Return True
        If TxtboxEmail.Text.Trim <> m_email Then Return True
        If TxtboxPassword.Text.Trim <> m_password Then Return True
        If TxtboxConfirm.Text.Trim <> m_confirm Then Return True

        Return False

    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        ' A trimmed comparison, so adding or removing surrounding spaces does not count as a
        ' change.
        If CheckForFormChanges() Then

            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' If validation or the update fails, BtnSave_Click returns without closing,
                    ' and the form stays open with the message showing.
                    BtnSave_Click(sender, e)
                    Exit Sub
                Case DialogResult.No
                    ' Discarding changes clears the shared message so no stale text is carried to
                    ' the next form.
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

        ' validate data
        If ValidData() Then

            'everything valid, store changes
            Dim user As New cUser
            ' Each value is trimmed, and a null or empty box yields String.Empty.
            user.userName = IIf(Not String.IsNullOrEmpty(TxtboxName.Text), TxtboxName.Text.Trim, String.Empty)
            user.phone = IIf(Not String.IsNullOrEmpty(TxtboxPhone.Text), TxtboxPhone.Text.Trim, String.Empty)
            user.email = IIf(Not String.IsNullOrEmpty(TxtboxEmail.Text), TxtboxEmail.Text.Trim, String.Empty)
            user.userID = IIf(Not String.IsNullOrEmpty(TxtboxUserID.Text), TxtboxUserID.Text.Trim, String.Empty)
            user.userPassword = IIf(Not String.IsNullOrEmpty(TxtboxPassword.Text), TxtboxPassword.Text.Trim, String.Empty)

            Dim bResult As Boolean
            ' On a False result the form stays open with the user's entries intact, so they can
            ' retry.
            bResult = userDB.UpdatePassword(user)
            If Not bResult Then
                MessageBox.Show("Error occurred updating the user", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' g_message is set before navigating so the shared message holds "Password Changed"
            ' when the previous form is returned to; this form reads the same global into
            ' lblMessage in SetFormCommonCode.
            g_message = "Password Changed"

            ' return to former page
            navigation.backwardNav()
            Me.Close()
        End If

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' If starting the help page throws for any reason, the user sees a fixed message
            ' instead of an error.
            System.Diagnostics.Process.Start("https://www.help-portal.example/User-Guide-V2/changing_your_password_and_personal_information.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

End Class
