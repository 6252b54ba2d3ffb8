''' <summary>
''' Adds or edits one user (g_mode "addNew" / "edit" with g_recordID = users_Table.ID), writing
''' every column a login reads. Opened from Frm1Users; returns there with g_message.
''' </summary>
Public Class Frm1User
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the loaded record, or a fresh cUser for addNew. BtnSave_Click reads from it the values
    ''' the form doesn't show: colours, dateActive, the old active state and the fallback role.
    ''' </summary>
    Private m_user As New cUser
    ''' <summary>
    ''' Snapshot of CurrentValues taken at the end of load. BtnClose_Click compares against it to
    ''' decide whether to ask about saving.
    ''' </summary>
    Private m_initialValues As String = String.Empty

    Private Sub Frm1User_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "User"

            SetFormCommonCode()

            ' The roles are fixed items. The clinics come from clinicDB and are listed by their
            ' lastName column.
            CmbboxRole.Items.AddRange({"Administrator", "Regular", "Veterinarian"})
            Dim dsClinics As DataSet = clinicDB.GetClinics("dtClinics")
            If Not dsClinics Is Nothing Then
                For Each row As DataRow In dsClinics.Tables("dtClinics").Rows
                    CmbboxClinic.Items.Add(row("lastName").ToString)
                Next
            End If

            Select Case g_mode
                Case "addNew"
                    ' a new user starts with cUser's defaults: active, role Regular, the usual colours
                Case "edit"
                    ' getUserById also sets g_userID (and the rescue globals) to the user it
                    ' reads, so the logged-in user's ID is put back.
                    Dim loggedInUserID As String = g_userID
                    ' CInt narrows g_recordID, which Frm1Users sets as a Long from the grid's ID
                    ' column.
                    m_user = userDB.getUserById(CInt(g_recordID))
                    g_userID = loggedInUserID
                    ' A missing user falls back to a blank cUser so that the copies into the
                    ' controls below don't fail. A later save still updates the row with the ID in
                    ' g_recordID.
                    If m_user Is Nothing Then
                        m_user = New cUser
                        lblMessage.Text = "User not found"
                    End If
                    ' updateUserRecord does not write the clinic
                    CmbboxClinic.Enabled = False
            End Select

            TxtboxName.Text = m_user.userName
            TxtboxUserID.Text = m_user.userID
            TxtboxPassword.Text = m_user.userPassword
            ' Confirm starts equal to Password, so an unchanged password passes the match check in
            ' ValidData.
            TxtboxConfirm.Text = m_user.userPassword
            TxtboxPhone.Text = m_user.phone
            TxtboxEmail.Text = m_user.email
            CmbboxRole.Text = m_user.role
            CmbboxClinic.Text = m_user.clinicName
            ChkboxActive.Checked = m_user.active
            ChkboxBackups.Checked = m_user.authorizedToMakeBackups
            TxtboxNotes.Text = m_user.notes

            ' Taken after every control is filled, so the loaded values count as unchanged.
            m_initialValues = CurrentValues()
            TxtboxName.Select()
            ' Pressing Enter in a field triggers BtnSave.
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1User.Frm1User_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(myIcon)

        ' Drops the first four characters, so "Frm1User" becomes "User".
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Joins the trimmed fields with "|" into one comparable string, e.g.
    ''' "Bob|bob|pw|pw|||Regular||True|False|" for a user with no phone, email, clinic or notes.
    ''' </summary>
    Private Function CurrentValues() As String
        Return String.Join("|", TxtboxName.Text.Trim, TxtboxUserID.Text.Trim, TxtboxPassword.Text.Trim, TxtboxConfirm.Text.Trim,
                           TxtboxPhone.Text.Trim, TxtboxEmail.Text.Trim, CmbboxRole.Text, CmbboxClinic.Text.Trim,
                           ChkboxActive.Checked, ChkboxBackups.Checked, TxtboxNotes.Text.Trim)
    End Function

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Function ValidData() As Boolean
        ' The checks run in screen order and stop at the first failure, focusing the field that
        ' failed.
        If TxtboxName.Text.Trim.Length = 0 Then
            lblMessage.Text = "Name is required"
            TxtboxName.Focus()
            Return False
        End If

        If TxtboxUserID.Text.Trim.Length = 0 Then
            lblMessage.Text = "User ID is required"
            TxtboxUserID.Focus()
            Return False
        End If

        If TxtboxPassword.Text.Trim.Length = 0 Then
            lblMessage.Text = "Password is required"
            TxtboxPassword.Focus()
            Return False
        End If

        ' Compared untrimmed, so "pw " and "pw" differ here even though the saved password is
        ' trimmed.
        If TxtboxConfirm.Text <> TxtboxPassword.Text Then
            lblMessage.Text = "Password and Password Confirmation are different"
            TxtboxConfirm.Focus()
            Return False
        End If

        ' Login finds a user by the user ID alone, so it must be unused in every rescue.
        If TxtboxUserID.Text.Trim <> m_user.userID AndAlso userDB.verifyUserIDUnique(TxtboxUserID.Text.Trim, "dtUsers") Then
            ' lookupUserName sets g_userID to the user it finds; the logged-in user's ID is put back.
            Dim loggedInUserID As String = g_userID
            ' Only reached when the ID differs from the loaded user's own ID, so an existing user
            ' who keeps their ID never clashes with themselves.
            Dim otherUser As String = userDB.lookupUserName(TxtboxUserID.Text.Trim)
            g_userID = loggedInUserID
            ' The " by ..." part is added only when lookupUserName returns a name, e.g. "User ID
            ' bob is already in use by Bob".
            lblMessage.Text = "User ID " & TxtboxUserID.Text.Trim & " is already in use" & If(otherUser = String.Empty, String.Empty, " by " & otherUser)
            TxtboxUserID.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        If Not ValidData() Then Exit Sub

        ' A new cUser is built from the controls instead of changing m_user, so the fields the
        ' form lacks are copied over explicitly below.
        Dim user As New cUser
        user.userName = TxtboxName.Text.Trim
        user.userID = TxtboxUserID.Text.Trim
        user.userPassword = TxtboxPassword.Text.Trim
        user.phone = TxtboxPhone.Text.Trim
        user.email = TxtboxEmail.Text.Trim
        ' An empty role keeps the loaded user's role. For addNew, that is cUser's default.
        user.role = If(CmbboxRole.Text = String.Empty, m_user.role, CmbboxRole.Text)
        user.clinicName = CmbboxClinic.Text.Trim
        user.active = ChkboxActive.Checked
        user.authorizedToMakeBackups = ChkboxBackups.Checked
        user.notes = TxtboxNotes.Text.Trim
        ' The colours can't be edited here and are carried over unchanged.
        user.mainPagesColor = m_user.mainPagesColor
        user.subPagesColor = m_user.subPagesColor
        user.flaggedItemsColor = m_user.flaggedItemsColor
        ' dateActive is set to today only on add; edits keep the original date.
        user.dateActive = If(g_mode = "addNew", Today, m_user.dateActive)
        ' An active user gets the fixed date 1900-01-01. A user switched from active to inactive
        ' gets today, and one already inactive keeps the old date.
        If user.active Then
            user.dateInactive = CDate("1900-01-01")
        ElseIf m_user.active Then
            user.dateInactive = Today
        Else
            user.dateInactive = m_user.dateInactive
        End If

        Dim success As Boolean
        ' g_message is set before the result is checked. On failure it holds "Error", while the
        ' form stays open with its own message.
        If g_mode = "addNew" Then
            success = userDB.insertUserRecord(user)
            g_message = If(success, user.userName & " saved", "Error")
        Else
            success = userDB.updateUserRecord(user, CInt(g_recordID))
            g_message = If(success, user.userName & " modified", "Error")
        End If

        If Not success Then
            lblMessage.Text = "Error occurred saving the user"
            Exit Sub
        End If

        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' The comparison uses trimmed text, so added spaces alone don't count as a change.
        If CurrentValues() <> m_initialValues Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                ' Cancel does nothing, and the form stays open.
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

End Class
