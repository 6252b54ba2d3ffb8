Imports System.Data
Imports System.IO

Public Class Frm1Login
    ''' <summary>
    ''' Result sets from the last rescue and user lookups; each lookup replaces the previous set.
    ''' </summary>
    Dim dsRescue As DataSet = New DataSet
    Dim dsUser As DataSet = New DataSet
    ''' <summary>
    ''' Entity key passed with "Photo" to fetch the rescue logo in GetRescueRecord.
    ''' </summary>
    Dim artifactEntity As String = "Rescue"
    ''' <summary>
    ''' Records which control started the current action. ValidData skips the credential check when
    ''' it holds "forgotPassword", and BtnLogin_Click clears it first so that a login always checks
    ''' credentials.
    ''' </summary>
    Dim g_fromButton As String = String.Empty

    Private Sub Frm1Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BackColor = Color.FromName("White")
            SetFormCommonCode()

            ' When g_requestingForm names this form, as the forgotten-password link sets it, the
            ' user ID is kept and the cursor goes straight to the password box. Otherwise the
            ' pending global message is shown and the user ID box gets focus.
            If g_requestingForm = "Frm1Login" Then
                TxtboxUserID.Text = g_userID
                TxtboxPassword.Select()
            Else
                lblMessage.Text = g_message
                TxtboxUserID.Select()
            End If
            ' Pressing Enter in either text box fires BtnLogin.
            Me.AcceptButton = BtnLogin
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Login.Frm1Login_Load: " & ex.Message + " : " + ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Shared setup that records the width in g_formWidth, shows g_message, applies the application
    ''' icon and builds the title bar.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblMessage.Text = g_message

        Dim myIcon As New Icon(My.Resources.myIcon)
        Me.Icon = myIcon

        ' Drops the first four characters of the form name, so "Frm1Login" becomes "Login" and the
        ' title reads name - version - Login.
        Dim formName = Me.Name.Remove(0, 4) '  Remove Frm1 prefix
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName
    End Sub


    ''' <summary>
    ''' Returns True only when both fields are filled, the database file for the user ID exists, and
    ''' the credentials verify (unless started from the forgotten-password path). Along the way it
    ''' sets g_userID, g_DatabaseName and g_connShelterConnectionString.
    ''' </summary>
    Private Function ValidData() As Boolean

        Dim loopCount As Integer = 0
        ' Runs twice. The first pass only colours each empty field's label red and resets filled
        ' ones, so both problems show at once. The second pass stops at the first empty field with
        ' a message. With both fields empty, both labels turn red and the message asks for the
        ' user ID.
        Do
            If TxtboxUserID.Text.Trim.Length = 0 Then
                lblUserID.ForeColor = Color.Red
                If loopCount = 1 Then
                    lblMessage.Text = "You must enter a userID"
                    TxtboxUserID.Focus()
                    Return False
                End If
            Else
                lblUserID.ForeColor = SystemColors.ControlText
            End If

            If TxtboxPassword.Text.Trim.Length = 0 Then
                lblPassword.ForeColor = Color.Red
                If loopCount = 1 Then
                    lblMessage.Text = "You must enter a password"
                    TxtboxPassword.Focus()
                    Return False
                End If
            Else
                lblPassword.ForeColor = SystemColors.ControlText
            End If
            loopCount = loopCount + 1
        Loop While loopCount <= 1

        Dim di As DirectoryInfo = New DirectoryInfo("C:\TYRDB")
        Dim filePath = "C:\TYRDB"
        Dim exists As Boolean = Directory.Exists(filePath)

        ' Creates C:\TYRDB when it is missing, before any database file is looked up in it.
        If Not exists Then
            Directory.CreateDirectory(filePath)
        End If

        If di.Exists Then
            g_userID = TxtboxUserID.Text.Trim
            ' The user IDs practice, sample and reins each switch to their own database file and
            ' stored connection string. Any other ID uses zalrinix.db with the SQLDBConnection
            ' string from the application configuration. A missing file ends validation with a
            ' message box.
            If g_userID = "practice" Then
                If System.IO.File.Exists("C:\TYRDB\zalrinixPractice.db") Then
                    g_DatabaseName = "zalrinixPractice.db"
                    g_connShelterConnectionString = g_connPracticeConnectionString
                Else
                    MessageBox.Show("Practice Database (zalrinixPractice.db) Not in C:\TYRDB")
                    Return False
                End If
            ElseIf g_userID = "sample" Then
                If System.IO.File.Exists("C:\TYRDB\zalrinixSample.db") Then
                    g_DatabaseName = "zalrinixSample.db"
                    g_connShelterConnectionString = g_connSampleConnectionString
                Else
                    MessageBox.Show("Sample Database (zalrinixSample.db) Not in C:\TYRDB")
                    Return False
                End If
            ElseIf g_userID = "reins" Then
                If System.IO.File.Exists("C:\TYRDB\zalrinixReins.db") Then
                    g_DatabaseName = "zalrinixReins.db"
                    g_connShelterConnectionString = g_connReinsConnectionString
                Else
                    MessageBox.Show("Practice Database (zalrinixReins.db) Not in C:\TYRDB")
                    Return False
                End If
            Else
                If System.IO.File.Exists("C:\TYRDB\zalrinix.db") Then
                    g_DatabaseName = "zalrinix.db"
                    g_connShelterConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("SQLDBConnection").ConnectionString
                Else
                    MessageBox.Show("ZALRINIX Database (zalrinix.db) Not in C:\TYRDB")
                    Return False
                End If
            End If
        Else
            MessageBox.Show("Folder C:\TYRDB does not exist")
            Return False
        End If

        ' Credentials are checked against the connection just chosen. On failure the text in
        ' g_message is shown, and focus goes to the user ID box when it reads "Invalid User",
        ' otherwise to the password box.
        If g_fromButton = "forgotPassword" Then
        Else
            If userDB.verifyCredentials(g_userID, TxtboxPassword.Text.Trim, "dtUser") = False Then
                lblMessage.Text = g_message
                If g_message = "Invalid User" Then
                    TxtboxUserID.Select()
                Else
                    TxtboxPassword.Select()
                End If
                Return False
            End If
        End If

        Return True
    End Function
    Private Sub BtnLogin_Click(sender As Object, e As EventArgs) Handles BtnLogin.Click
        g_fromButton = String.Empty
        If ValidData() Then
            ' TRNG and ROAR get their own date format; every other acronym falls back to the USA
            ' format.
            Select Case g_rescueAcronym
                Case "TRNG"
                    CommonHelper.cultureSpecificDateFormat(g_rescueAcronym)
                Case "ROAR"
                    CommonHelper.cultureSpecificDateFormat(g_rescueAcronym)
                Case Else
                    CommonHelper.cultureSpecificDateFormat("USA") ' defaults to USA format
            End Select

            ' getUserGlobals has to run before the lines below, because it sets g_userName for the
            ' welcome text and g_rescueID for GetAnimalTypes.
            getUserGlobals(g_userID)
            GetRescueRecord()
            g_message = "Welcome " & g_userName
            ' Marks this form as the requester before moving to the home form and closing.
            g_requestingForm = Me.Name
            lblMessage.Text = String.Empty
            TxtboxUserID.Select()
            animalsDB.GetAnimalTypes(g_rescueID)
            g_navChoice = "Frm1Home"
            navigation.forwardNav(g_navChoice)
            Me.Close()
        End If
    End Sub
    Private Sub GetRescueRecord()
        '  This is called by Login so that a valid user/rescueID has already been determined
        Try

            ' Loads the rescue record into table dtRescue; a Nothing result closes the form and
            ' exits the application.
            dsRescue = rescueInfoDB.getRescueInfo("dtRescue")

            If dsRescue Is Nothing Then
                MessageBox.Show("Rescue Not Found")
                Me.Close()
                System.Windows.Forms.Application.Exit()
                Return
            End If

            ' Only the first row is read, and DBNull columns become empty strings. With no rows,
            ' the globals keep whatever they held before.
            If dsRescue IsNot Nothing Then
                If dsRescue.Tables("dtRescue").Rows.Count() > 0 Then
                    g_rescueName = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("rescueName")), (dsRescue.Tables("dtRescue").Rows(0)("rescueName")), String.Empty)
                    g_rescueStreet = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("street")), (dsRescue.Tables("dtRescue").Rows(0)("street")), String.Empty)
                    g_rescueCity = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("city")), (dsRescue.Tables("dtRescue").Rows(0)("city")), String.Empty)
                    g_rescueState = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("state")), (dsRescue.Tables("dtRescue").Rows(0)("state")), String.Empty)
                    g_rescueZip = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("zip")), (dsRescue.Tables("dtRescue").Rows(0)("zip")), String.Empty)
                    g_webAddress = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("website")), (dsRescue.Tables("dtRescue").Rows(0)("website")), String.Empty)
                    g_rescuePhone = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("phone")), (dsRescue.Tables("dtRescue").Rows(0)("phone")), String.Empty)
                    g_rescueFax = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("fax")), (dsRescue.Tables("dtRescue").Rows(0)("fax")), String.Empty)
                    g_petfinderID = IIf(Not IsDBNull(dsRescue.Tables("dtRescue").Rows(0)("petfinderID")), (dsRescue.Tables("dtRescue").Rows(0)("petfinderID")), String.Empty)
                End If
            End If

            ' Doubling stops Windows Forms from treating & as a mnemonic marker, so "A & B"
            ' displays with its ampersand instead of underlining the next character.
            g_rescueName = g_rescueName.Replace("&", "&&")    ' duplicate ampersands for menus, files etc
            g_rescueStreet = g_rescueStreet.Replace("&", "&&")
            ' Builds a four-line block: name, street, "city, state  zip" with two spaces before
            ' the zip, and phone.
            g_rescueIdentification = g_rescueName + vbNewLine + g_rescueStreet + vbNewLine + g_rescueCity + ", " + g_rescueState + "  " + g_rescueZip + vbNewLine + g_rescuePhone

            Dim img As Byte() = artifactsDB.GetArtifactLogoArtifactTypeId(artifactEntity, "Photo")
            If Not img Is Nothing Then
                ' The stream is left open because an image read with FromStream needs its stream
                ' for the image's lifetime. When no logo is stored, g_rescueLogo becomes Nothing.
                Dim ms As New MemoryStream(img)
                g_rescueLogo = Bitmap.FromStream(ms)
            Else
                g_rescueLogo = Nothing
            End If

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Animals.Frm1Animals_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Copies columns from the first row of the user's record into globals. Any failure, such as no
    ''' matching row or a missing column, is logged and reported as "Invalid User", and the login
    ''' sequence then carries on.
    ''' </summary>
    Private Sub getUserGlobals(g_userID As String)
        '  Set the global user id and rescue id based on the user and rescue pressent at login
        Try
            dsUser = userDB.GetUserRecord(g_userID, "dtUser")
            g_userIDNo = dsUser.Tables("dtUser").Rows(0)("ID")
            g_userID = dsUser.Tables("dtUser").Rows(0)("userID")
            g_rescueID = dsUser.Tables("dtUser").Rows(0)("rescueID")
            g_rescueAcronym = dsUser.Tables("dtUser").Rows(0)("rescueAcronym")
            g_userName = dsUser.Tables("dtUser").Rows(0)("userName")
            g_role = dsUser.Tables("dtUser").Rows(0)("role")
            g_clinicName = dsUser.Tables("dtUser").Rows(0)("clinicName")
            g_authorizedToMakeBackups = dsUser.Tables("dtUser").Rows(0)("authorizedToMakeBackups")
            g_mainPagesColor = dsUser.Tables("dtUser").Rows(0)("mainPagesColor")
            g_subPagesColor = dsUser.Tables("dtUser").Rows(0)("subPagesColor")
            g_flaggedItemsColor = dsUser.Tables("dtUser").Rows(0)("flaggedItemsColor")

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Login.GetUserGlobals " & ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Invalid User")
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Starts the password-change path. It needs a user ID, confirms the user exists in dtUser, and
    ''' then navigates to Frm1PasswordChange with this form as the requester. The typed password is
    ''' not checked here.
    ''' </summary>
    Private Sub LnklblForgottenPassword_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnklblForgottenPassword.LinkClicked
        g_fromButton = "forgotPassword"
        g_message = String.Empty
        lblMessage.Text = String.Empty
        If TxtboxUserID.Text = String.Empty Then
            MessageBox.Show("Please enter a User ID")
        Else
            g_userID = TxtboxUserID.Text.Trim
            dsUser = userDB.GetUserRecord(g_userID, "dtUser")
            If dsUser.Tables("dtUser").Rows.Count = 0 Then
                MessageBox.Show("User ID not found")
            Else
                g_requestingForm = Me.Name
                g_navChoice = "Frm1PasswordChange"
                navigation.forwardNav(g_navChoice)
            End If
        End If

    End Sub


End Class
