''' <summary>
''' Collects the criteria for a mail list query and hands them to the mail list form. The load
''' handler sets up the form and shared layout. The three checkboxes switch their year spinners on
''' or off. The Go label then validates the spinners, clears the shared selection globals, and
''' records the chosen entity type in g_mailListEntityType and the year filters on cMailListQuery.
''' Finally it sets g_navChoice and moves forward to "Frm1MailLists", so the next form reads its
''' input from that shared state rather than from this form.
''' </summary>
Public Class Frm1MailListQuery
    Private m_requestingForm As String = String.Empty
    Private Sub Frm1MailListQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Mail List Query"
            SetFormCommonCode()
            ' Preselecting a radio button means the Select Case in LblGo_Click reaches its "make a
            ' selection" branch only if the user clears every option.
            rbAllGoodMail.Checked = True
            ' The spinners stay disabled, and at zero, until their checkbox is ticked; the
            ' CheckedChanged handlers keep that pairing.
            numupdwnAddedToDatabase.Enabled = False
            numupdwnAdopted.Enabled = False
            numupdwnDonated.Enabled = False
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1MailListQuery.Frm1MailListQuery_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()

        g_formWidth = Width
        ' Copies the globals set by the calling form before this form changes any of them.
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As New Icon(myIcon)
        Icon = ico
        Dim tmpText As String
        ' Drops the first four characters of the form's Name for the caption, so
        ' "Frm1MailListQuery" becomes "MailListQuery".
        tmpText = Name.Remove(0, 4)
        Text = myAppName + " - " + myAppVersion + " - " + tmpText
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Every key press goes to the shared key handler with BtnClose as the only control
        ' supplied; all other slots are Nothing.
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Function ValidData() As Boolean
        ' Runs two passes. The first pass marks every checked filter whose spinner is zero in red
        ' without stopping. The second pass returns False at the first such filter, so all faulty
        ' labels show red before focus moves.
        For i = 0 To 1
            If chkboxAddedToDatabase.Checked = True Then
                ' A ticked filter with zero years is rejected; unticked filters are not checked at
                ' all.
                If numupdwnAddedToDatabase.Value = 0 Then
                    lblAddedToDatabase.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "You must indicate the number of years"
                        numupdwnAddedToDatabase.Focus()
                        Return False
                    End If
                Else
                    lblAddedToDatabase.ForeColor = SystemColors.ControlText
                End If
            End If


            If chkboxAdopted.Checked = True Then
                If numupdwnAdopted.Value = 0 Then
                    lblAdoptedAnAnimal.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "You must indicate the number of years"
                        numupdwnAdopted.Focus()
                        Return False
                    End If
                Else
                    lblAdoptedAnAnimal.ForeColor = SystemColors.ControlText
                End If
            End If

            If chkboxDonated.Checked = True Then
                If numupdwnDonated.Value = 0 Then
                    lblMadeADonation.ForeColor = Color.Red
                    If i = 1 Then
                        lblMessage.Text = "You must indicate the number of years"
                        numupdwnDonated.Focus()
                        Return False
                    End If
                Else
                    lblMadeADonation.ForeColor = SystemColors.ControlText
                End If
            End If

        Next
        Return True
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub LblGo_Click(sender As Object, e As EventArgs) Handles lblGo.Click
        If ValidData() = False Then
            Return
        End If
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_recordID = 0
        g_mailListEntityType = String.Empty
        cMailListQuery.additionalFilters = False
        Dim result As Boolean = True
        ' Select Case True picks the first radio button whose Checked equals True, so the case
        ' order decides the result if more than one is checked.
        Select Case result
            Case rbAllGoodEmail.Checked
                g_mailListEntityType = "onMailListEmail"
            Case rbIncompleteAddress.Checked
                g_mailListEntityType = "InCompleteAddress"
            Case rbNoEmailAddress.Checked
                g_mailListEntityType = "NoEmail"
            Case rbNotOnMailList.Checked
                g_mailListEntityType = "NotMailList"
            Case rbInvalidEmailFormat.Checked
                g_mailListEntityType = "InvalidMail"
            Case rbAllGoodMail.Checked       'Person on mail list with complete address
                g_mailListEntityType = "MailListComplete"
            Case Else
                lblMessage.Text = "You must make a selection"
                Return
        End Select
        'added to database, adopted an animal and made a 
        '                               donation in last number of years
        cMailListQuery.addedToDatabase = CInt(numupdwnAddedToDatabase.Value)
        cMailListQuery.adoptedAnAnimal = CInt(numupdwnAdopted.Value)
        cMailListQuery.madeADonation = CInt(numupdwnDonated.Value)
        ' Unticked spinners are always reset to 0, so the year values copied above are 0 for
        ' filters that are not in use.
        If chkboxAddedToDatabase.Checked Or chkboxAdopted.Checked Or chkboxDonated.Checked Then
            cMailListQuery.additionalFilters = True
        End If
        ' Clears the shared message so the next form does not show text left over from this one.
        g_message = String.Empty
        lblMessage.Text = String.Empty

        g_navChoice = "Frm1MailLists"
        ' The target form is taken from g_navChoice, which is set just above.
        navigation.forwardNav(g_navChoice)
    End Sub

    Private Sub ChkboxAddedToDatabase_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxAddedToDatabase.CheckedChanged
        If chkboxAddedToDatabase.Checked = True Then
            numupdwnAddedToDatabase.Enabled = True
            ' Starts at 1 so that ticking a box does not immediately leave a zero that ValidData
            ' would reject.
            numupdwnAddedToDatabase.Value = 1
        Else
            ' The value is reset before the control is disabled, so a cleared filter sends 0 to
            ' cMailListQuery.
            numupdwnAddedToDatabase.Value = 0
            numupdwnAddedToDatabase.Enabled = False
        End If
    End Sub

    Private Sub ChkboxAdopted_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxAdopted.CheckedChanged
        If chkboxAdopted.Checked = True Then
            numupdwnAdopted.Enabled = True
            numupdwnAdopted.Value = 1
        Else
            numupdwnAdopted.Value = 0
            numupdwnAdopted.Enabled = False
        End If
    End Sub

    Private Sub ChkboxDonated_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxDonated.CheckedChanged
        If chkboxDonated.Checked = True Then
            numupdwnDonated.Enabled = True
            numupdwnDonated.Value = 1
        Else
            numupdwnDonated.Enabled = False
            numupdwnDonated.Value = 0
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            ' Opens the user guide page with the system's default handler; any failure to launch
            ' it is caught and reported as an unfinished document.
            Process.Start("https://www.shelter-docs.example/User-Guide-V2/viewing_and_managing_mail_lists.htm")
        Catch
            MessageBox.Show("Document not complete yet")
            Return
        End Try
    End Sub
End Class
