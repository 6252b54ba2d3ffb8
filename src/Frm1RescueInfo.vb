' Loads the organization's single stored record into editable text boxes, copies its address and
' contact fields into shared globals, and lets the user save changes. On load the form sets up its
' layout, fills the boxes and globals, hides links whose boxes are blank, and takes a trimmed
' snapshot of every box so that closing can detect edits. Saving builds a record object from the
' boxes and writes it through the database module. It then reloads the globals from storage,
' navigates back and closes. The picture box hands control to the attachments screen through the
' same shared navigation globals.
Imports System.Windows
Public Class Frm1RescueInfo
    ''' <summary>
    ''' Form-level dataset filled only by getUpdatedRescueRecord; GetRescueRecord declares a local
    ''' of the same name and reads into that instead.
    ''' </summary>
    Dim dsRescue As New System.Data.DataSet
    Private m_requestingForm As String = String.Empty
    Dim artifactIds As Integer = 0
    ''' <summary>
    ''' Entity name passed to the artifact lookup when fetching the logo bytes.
    ''' </summary>
    Dim artifactEntity As String = "Rescue"
    ''' <summary>
    ''' These fields hold the trimmed box values captured by SetInitialValues, and
    ''' CheckForFormChanges compares the current boxes against them.
    ''' </summary>
    Private m_organizationName As String = String.Empty
    Private m_street As String = String.Empty
    Private m_city As String = String.Empty
    Private m_state As String = String.Empty
    Private m_zip As String = String.Empty
    Private m_taxIDNo As String = String.Empty
    Private m_phone As String = String.Empty
    Private m_email As String = String.Empty
    Private m_website As String = String.Empty
    Private m_facebook As String = String.Empty
    Private m_twitter As String = String.Empty
    Private m_petfinderURL As String = String.Empty
    Private m_petfinderID As String = String.Empty
    Private m_rescueGroupsID As String = String.Empty

    ''' <summary>
    ''' The order matters: SetInitialValues must follow GetRescueRecord so the snapshot holds the
    ''' loaded values, otherwise closing at once would report unsaved changes; setSocialMedia must
    ''' follow the fill because it tests box text.
    ''' </summary>
    Private Sub Frm1RescueInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Organization Information"
            SetFormCommonCode()
            GetRescueRecord()
            setSocialMedia()
            SetInitialValues()
            TxtboxRescueName.Select()
            BtnSave.Focus()
            ' Pressing Enter anywhere on the form triggers Save.
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            ' The log entry carries the method name plus message and stack trace, while the user
            ' sees only a generic box.
            WriteErrorLog("Error occurred:  Frm1RescueInfo.Frm1RescueInfo_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    ''' <summary>
    ''' Records the form width and the requesting form, shows any pending global message and
    ''' registers this form in g_inputForms before layout helpers run.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        ' Drops the first four characters of the form name for the title, so "Frm1RescueInfo"
        ' becomes "RescueInfo"; a name shorter than four characters would throw here.
        Dim formModifier As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & formModifier
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetRescueRecord()
        Dim dsRescue As DataSet

        dsRescue = getRescueInfo("dtRescue")
        If dsRescue Is Nothing Then
            MessageBox.Show("Rescue is not found")
            Exit Sub
        End If
        ' Each pass overwrites the boxes, so with several rows the last row's values remain; with
        ' zero rows the boxes and globals keep whatever they held before.
        For ix = 0 To dsRescue.Tables("dtRescue").Rows.Count - 1
            ' IIf evaluates both branches, which is harmless here because reading a DBNull item
            ' does not throw; DBNull maps to an empty string.
            TxtboxRescueName.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("rescueName")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("rescueName"), String.Empty)
            TxtboxStreet.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("street")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("street"), String.Empty)
            TxtboxCity.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("city")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("city"), String.Empty)
            TxtboxState.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("state")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("state"), String.Empty)
            TxtboxZip.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("zip")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("zip"), String.Empty)
            TxtboxEmail.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("email")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("email"), String.Empty)
            TxtboxTaxIDNo.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0).Item("taxIDNo")),
                dsRescue.Tables("dtRescue").Rows(0).Item("taxIDNo"), String.Empty)
            TxtboxPhone.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("phone")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("phone"), String.Empty)
            TxtboxWebsite.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("website")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("website"), String.Empty)
            TxtboxFacebook.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("facebook")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("facebook"), String.Empty)
            TxtboxTwitter.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("twitter")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("twitter"), String.Empty)
            TxtboxPetfinder.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("petfinder")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("petfinder"), String.Empty)
            TxtboxPetfinderID.Text = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("petfinderID")),
                    dsRescue.Tables("dtRescue").Rows(ix).Item("petfinderID"), String.Empty)

            g_rescueName = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("rescueName")),
                    dsRescue.Tables("dtRescue").Rows(0).Item("rescueName"), String.Empty)
            g_rescueStreet = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("street")),
                    dsRescue.Tables("dtRescue").Rows(0).Item("street"), String.Empty)
            g_rescueCity = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("city")),
               dsRescue.Tables("dtRescue").Rows(0).Item("city"), String.Empty)
            g_rescueState = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("state")),
                dsRescue.Tables("dtRescue").Rows(0).Item("state"), String.Empty)
            g_rescueZip = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("zip")),
                dsRescue.Tables("dtRescue").Rows(0).Item("zip"), String.Empty)
            g_webAddress = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("website")),
                dsRescue.Tables("dtRescue").Rows(0).Item("website"), String.Empty)
            g_rescuePhone = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("phone")),
                dsRescue.Tables("dtRescue").Rows(0).Item("phone"), String.Empty)
            g_rescueFax = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("fax")),
                dsRescue.Tables("dtRescue").Rows(0).Item("fax"), String.Empty)
            g_rescueEmail = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(ix).Item("email")),
                dsRescue.Tables("dtRescue").Rows(0).Item("email"), String.Empty)
        Next ix
        ' Windows Forms labels treat a single ampersand as an access-key marker, so doubling it
        ' makes "Paws & Claws" display literally as written; only the name and street are escaped.
        g_rescueName = g_rescueName.Replace("&", "&&")
        g_rescueStreet = g_rescueStreet.Replace("&", "&&")

        ' Builds a four-line block, for example name, street, "Springfield, IL  62701" with two
        ' spaces before the zip, and the phone number.
        g_rescueIdentification = g_rescueName & vbCrLf _
            & g_rescueStreet & vbCrLf _
            & g_rescueCity & ", " & g_rescueState & "  " & g_rescueZip & vbCrLf _
            & g_rescuePhone
    End Sub
    ''' <summary>
    ''' Only hides links; nothing here makes one visible again, so a link hidden at load stays
    ''' hidden even if a URL is typed afterwards.
    ''' </summary>
    Private Sub setSocialMedia()
        If TxtboxWebsite.Text.Trim = String.Empty Then
            lnklblWebsite.Visible = False
        End If
        If TxtboxFacebook.Text.Trim = String.Empty Then
            lnklblFacebook.Visible = False
        End If
        If TxtboxTwitter.Text.Trim = String.Empty Then
            lnklblTwitter.Visible = False
        End If
        If TxtboxPetfinder.Text.Trim = String.Empty Then
            lnklblPetfinder.Visible = False
        End If
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keyboard handling is shared; this form supplies its Close and Save buttons and passes
        ' Nothing for the remaining slots.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Function ValidData() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Snapshot taken right after loading; values are trimmed to match the trimmed comparison in
    ''' CheckForFormChanges.
    ''' </summary>
    Private Sub SetInitialValues()
        m_organizationName = TxtboxRescueName.Text.Trim
        m_street = TxtboxStreet.Text.Trim
        m_city = TxtboxCity.Text.Trim
        m_state = TxtboxState.Text.Trim
        m_zip = TxtboxZip.Text.Trim
        m_taxIDNo = TxtboxTaxIDNo.Text.Trim
        m_phone = TxtboxPhone.Text.Trim
        m_email = TxtboxEmail.Text.Trim
        m_website = TxtboxWebsite.Text.Trim
        m_facebook = TxtboxFacebook.Text.Trim
        m_twitter = TxtboxTwitter.Text.Trim
        m_petfinderURL = TxtboxPetfinder.Text.Trim
        m_rescueGroupsID = TxtboxPetfinderID.Text.Trim
    End Sub
    ''' <summary>
    ''' Returns True at the first differing box; because both sides are trimmed, adding or removing
    ''' only leading or trailing spaces, such as "Main St " versus "Main St", does not count as a
    ''' change.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxRescueName.Text.Trim <> m_organizationName Then
            Return True
        End If
        If TxtboxStreet.Text.Trim <> m_street Then
            Return True
        End If
        If TxtboxCity.Text.Trim <> m_city Then
            Return True
        End If
        If TxtboxState.Text.Trim <> m_state Then
            Return True
        End If
        If TxtboxZip.Text.Trim <> m_zip Then
            Return True
        End If
        If TxtboxTaxIDNo.Text.Trim <> m_taxIDNo Then
            Return True
        End If
        If TxtboxPhone.Text.Trim <> m_phone Then
            Return True
        End If
        If TxtboxEmail.Text.Trim <> m_email Then
            Return True
        End If
        If TxtboxWebsite.Text.Trim <> m_website Then
            Return True
        End If
        If TxtboxFacebook.Text.Trim <> m_facebook Then
            Return True
        End If
        If TxtboxTwitter.Text.Trim <> m_twitter Then
            Return True
        End If
        If TxtboxPetfinder.Text.Trim <> m_petfinderURL Then
            Return True
        End If
        If TxtboxPetfinderID.Text.Trim <> m_rescueGroupsID Then
            Return True
        End If
        Return False
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' On Yes the save handler runs and closes the form only if the update succeeds; on failure
        ' the form stays open showing the error message.
        If CheckForFormChanges() Then
            Dim intAnswer As DialogResult = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case intAnswer
                Case Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    ' Clears the pending message so the next form does not display stale text
                    ' after a discard.
                    g_message = String.Empty
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel leaves the form open with the edits intact.
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Dim rescueInfo As New cRescueInfo
            ' Empty text becomes an empty string; any other text is trimmed, so whitespace-only
            ' input is also stored as empty.
            rescueInfo.rescueName = IIf(String.IsNullOrEmpty(TxtboxRescueName.Text), String.Empty, TxtboxRescueName.Text.Trim)
            rescueInfo.street = IIf(String.IsNullOrEmpty(TxtboxStreet.Text), String.Empty, TxtboxStreet.Text.Trim)
            rescueInfo.city = IIf(String.IsNullOrEmpty(TxtboxCity.Text), String.Empty, TxtboxCity.Text.Trim)
            rescueInfo.state = IIf(String.IsNullOrEmpty(TxtboxState.Text), String.Empty, TxtboxState.Text.Trim)
            rescueInfo.zip = IIf(String.IsNullOrEmpty(TxtboxZip.Text), String.Empty, TxtboxZip.Text.Trim)
            rescueInfo.taxIDNo = IIf(String.IsNullOrEmpty(TxtboxTaxIDNo.Text), String.Empty, TxtboxTaxIDNo.Text.Trim)
            rescueInfo.phone = IIf(String.IsNullOrEmpty(TxtboxPhone.Text), String.Empty, TxtboxPhone.Text.Trim)
            rescueInfo.email = IIf(String.IsNullOrEmpty(TxtboxEmail.Text), String.Empty, TxtboxEmail.Text.Trim)
            rescueInfo.website = IIf(String.IsNullOrEmpty(TxtboxWebsite.Text), String.Empty, TxtboxWebsite.Text.Trim)
            rescueInfo.facebook = IIf(String.IsNullOrEmpty(TxtboxFacebook.Text), String.Empty, TxtboxFacebook.Text.Trim)
            rescueInfo.twitter = IIf(String.IsNullOrEmpty(TxtboxTwitter.Text), String.Empty, TxtboxTwitter.Text.Trim)
            rescueInfo.petfinder = IIf(String.IsNullOrEmpty(TxtboxPetfinder.Text), String.Empty, TxtboxPetfinder.Text.Trim)
            rescueInfo.petfinderID = IIf(String.IsNullOrEmpty(TxtboxPetfinderID.Text), String.Empty, TxtboxPetfinderID.Text.Trim)
            ' This screen has no box for the RescueGroups ID, so the stored value is written back.
            rescueInfo.rescueGroupsID = rescueInfoDB.getRescueInfo("dtRescue").Tables("dtRescue").Rows(0)("rescueGroupsID").ToString
            ' updateRescueInfo reports success as a Boolean, which decides between navigating back
            ' and staying on the form.
            Dim blnAns = rescueInfoDB.updateRescueInfo(rescueInfo)
            If blnAns Then
                ' Globals are refreshed from storage before backwardNav so the returning screen
                ' sees the saved values, and g_message is set before navigating so that screen can
                ' display it.
                getUpdatedRescueRecord()
                g_message = "Organization info modified"
                backwardNav()
                Me.Close()
            Else
                g_message = "Error occurred during modification"
                ' On failure the message is shown on this form and nothing is closed, so the user
                ' can retry.
                lblMessage.Text = g_message
            End If
        End If
    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Clears both message holders before launching, so an old status does not linger beside
        ' the help page.
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            ' Opens the help page through the shell's default handler; any launch failure is
            ' reported with a message box instead of propagating.
            Process.Start("https://www.userguide.example/User-Guide-V2/customizing_your_organization_information.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the logo bytes stored for this entity under the "Photo" type; when none exist,
    ''' g_photo keeps its previous image.
    ''' </summary>
    Public Sub setRescueLogoImageGlobals()
        Dim byteArray As Byte() = artifactsDB.GetArtifactLogoArtifactTypeId(artifactEntity, "Photo")
        If byteArray Is Nothing Then
            Return
        Else
            ' The stream is left open because Image.FromStream needs its source stream to stay
            ' alive for the image's lifetime.
            Dim objMs = New IO.MemoryStream(byteArray)
            g_photo = Image.FromStream(objMs)
        End If
        Return
    End Sub

    Private Sub lnklblPetfinder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblPetfinder.LinkClicked
        Try
            ' The box text is passed untrimmed to the shell; empty or unlaunchable text raises an
            ' exception that becomes a status message.
            Process.Start(TxtboxPetfinder.Text)
        Catch ex As Exception
            lblMessage.Text = "Page not available"
            Exit Sub
        End Try
    End Sub

    Private Sub lnklblTwitter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblTwitter.LinkClicked
        Try
            Process.Start(TxtboxTwitter.Text)
        Catch ex As Exception
            lblMessage.Text = "Page not available"
            Exit Sub
        End Try
    End Sub

    Private Sub lnklblFacebook_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblFacebook.LinkClicked
        Try
            Process.Start(TxtboxFacebook.Text)
        Catch ex As Exception
            lblMessage.Text = "Page not available"
            Exit Sub
        End Try
    End Sub

    Private Sub lnklblWebsite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblWebsite.LinkClicked
        Try
            Process.Start(TxtboxWebsite.Text)
        Catch ex As Exception
            lblMessage.Text = "Page not available"
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the stored record after a save and rebuilds the same globals as GetRescueRecord,
    ''' additionally setting g_petfinderID.
    ''' </summary>
    Private Sub getUpdatedRescueRecord()
        Try

            dsRescue = getRescueInfo("dtRescue")
            ' A missing record is treated as fatal here: the form closes and the whole application
            ' exits.
            If dsRescue Is Nothing Then
                MessageBox.Show("Rescue Not Found")
                Me.Close()
                System.Windows.Forms.Application.Exit()
                Exit Sub
            End If

            ' With zero rows the globals keep their current values, but the ampersand escaping and
            ' the identification block below still run on them.
            If Not dsRescue Is Nothing AndAlso
            dsRescue.Tables("dtRescue").Rows.Count > 0 Then
                ' Columns are assigned without DBNull conversion; any exception in this block is
                ' caught and the method returns quietly, so globals set before the failing line
                ' keep their new values.
                g_rescueName = dsRescue.Tables("dtRescue").Rows(0).Item("rescueName")
                g_rescueStreet = dsRescue.Tables("dtRescue").Rows(0).Item("street")
                g_rescueCity = dsRescue.Tables("dtRescue").Rows(0).Item("city")
                g_rescueState = dsRescue.Tables("dtRescue").Rows(0).Item("state")
                g_rescueZip = dsRescue.Tables("dtRescue").Rows(0).Item("zip")
                g_webAddress = dsRescue.Tables("dtRescue").Rows(0).Item("website")
                g_rescuePhone = dsRescue.Tables("dtRescue").Rows(0).Item("phone")
                g_rescueFax = dsRescue.Tables("dtRescue").Rows(0).Item("fax")
                g_rescueEmail = dsRescue.Tables("dtRescue").Rows(0).Item("email")
                g_petfinderID = dsRescue.Tables("dtRescue").Rows(0).Item("petfinderID")
            End If
            g_rescueName = g_rescueName.Replace("&", "&&")
            g_rescueStreet = g_rescueStreet.Replace("&", "&&")

            g_rescueIdentification = g_rescueName & vbCrLf _
                & g_rescueStreet & vbCrLf _
                & g_rescueCity & ", " & g_rescueState & "  " & g_rescueZip & vbCrLf _
                & g_rescuePhone
        Catch exMain As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        ' Loads the logo into g_photo before navigating, so the attachments screen can use it.
        setRescueLogoImageGlobals()
        ' Records this form as the requester so the attachments screen can navigate back here, and
        ' tags the artifacts as belonging to the organization entity.
        g_requestingForm = Me.Name
        g_message = String.Empty
        g_artifactEntity = "Rescue"
        g_navChoice = "Frm1Attachments"
        forwardNav(g_navChoice)
    End Sub
End Class
