' Edits a single membership type record, either creating a new one or modifying the one identified
' by g_recordID, depending on g_mode. On load, the form copies shared globals (message, requesting
' form) into its own state and, in edit mode, fills the textbox from the database. It then records
' the trimmed text as a baseline that the close and change handlers compare against. Save, delete
' and the "No" close path leave a status in g_message; save and delete then navigate back and
' close the form.
Option Explicit On

Public Class Frm1MembershipType
    Dim m_requestingForm As String = String.Empty
    Dim dsMembershipTypes As DataSet = New DataSet
    ''' <summary>
    ''' Baseline captured by SetInitialValues after loading, so only edits made by the user
    ''' afterwards count as changes.
    ''' </summary>
    Dim m_initialMemberShipType As String = String.Empty

    Private Sub Frm1MembershipType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.lblTitle.Text = "Membership Type"

            SetFormCommonCode()

            ' Only "addNew" and "edit" are handled; any other mode skips the data load and leaves
            ' Delete enabled.
            Select Case g_mode

                Case "addNew"
                    BtnDelete.Enabled = False
                    Me.AcceptButton = Me.BtnSave
                    BtnSave.Focus()
                Case "edit"
                    getMembershipType()

                    Me.AcceptButton = Me.BtnSave
                    BtnSave.Focus()

            End Select

            TxtboxMembershipType.Select()
            ' Must run after getMembershipType so the baseline matches the loaded value and
            ' CheckForFormChanges starts out False.
            SetInitialValues()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1MembershipType.Frm1MembershipType_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()
        Const id As Byte = 1
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm
        ' g_message carries the status text left by the previous form, so it is shown on arrival.
        Me.lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(My.Resources.myIcon)

        Dim class_name As String = Me.Name
        ' Strips the first id+3 = 4 characters of the form name, e.g. "Frm1MembershipType" becomes
        ' "MembershipType" in the caption.
        Dim form_name As String = class_name.Remove(0, id + 3)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & form_name

        CommonHelper.CommonControlLocationOne(Me.lblTitle, Me.lblMessage, Me)

        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub getMembershipType()
        Try
            dsMembershipTypes = membershipDB.GetMembershipTypeByID("dtMembershipTypes", g_recordID)

            If dsMembershipTypes IsNot Nothing Then
                If dsMembershipTypes.Tables("dtMembershipTypes").Rows.Count > 0 Then
                    ' A DBNull membershipType column becomes an empty string, which ValidData
                    ' would later reject on save.
                    Me.TxtboxMembershipType.Text = CType(IIf(Not IsDBNull(dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType")),
                                        dsMembershipTypes.Tables("dtMembershipTypes").Rows(0).Item("membershipType"),
                                        String.Empty), String)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error")
        Finally
        End Try
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Function ValidData() As Boolean
        ' With empty text, pass 0 turns the label red and then restores it; pass 1 turns it red
        ' again, sets the message and returns False. With non-empty text, neither pass does
        ' anything and the result is True.
        For count = 0 To 1
            If Me.TxtboxMembershipType.Text.Trim.Length = 0 Then
                Me.lblMembershipType.ForeColor = Color.Red
                If count = 1 Then
                    Me.lblMessage.Text = "Membership Type is required"
                    Me.TxtboxMembershipType.Focus()
                    Return False
                End If
                Me.lblMembershipType.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub SetInitialValues()
        Me.m_initialMemberShipType = Me.TxtboxMembershipType.Text.Trim
    End Sub

    Private Function CheckForFormChanges()
        ' Both sides are trimmed, so edits that only add or remove leading or trailing spaces are
        ' not treated as changes.
        Return Me.TxtboxMembershipType.Text.Trim <> Me.m_initialMemberShipType

    End Function

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    ' The save handler closes the form only if validation passes; otherwise the
                    ' form stays open and shows the required-field message.
                    Call BtnSave_Click(sender, e)
                Case Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                ' Cancel leaves the form open with the edits intact.
                Case Windows.Forms.DialogResult.Cancel

            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.lblMessage.Text = String.Empty

        If ValidData() Then
            Try
                Me.lblMessage.Text = String.Empty
                g_message = String.Empty
                Dim c As New cMembershipType
                c.membershipType = Me.TxtboxMembershipType.Text.Trim

                ' Any mode other than "addNew" takes the update path.
                If g_mode = "addNew" Then
                    'insert
                    If membershipDB.InsertMembershipType(c) Then
                        g_message = c.membershipType & " saved"
                    Else
                        g_message = "Error"
                    End If
                Else
                    'update
                    If membershipDB.UpdateMembershipType(c) Then
                        g_message = c.membershipType & " modified"
                    Else
                        g_message = "Error"
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show("Error")
            Finally

            End Try

            ' Runs after both a successful and a failed insert or update, so the next form
            ' receives either the saved/modified message or "Error".
            navigation.backwardNav()
            Me.Close()
        End If
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Me.lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://help.example/User-Guide-V2/creating_and_managing_membership_types.htm")
        Catch
            ' Any failure to launch the help page is reported with this message rather than
            ' propagated.
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub


    Public Sub Control_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtboxMembershipType.TextChanged
        If CheckForFormChanges() Then
            ' The flag is only ever set here, never cleared, so reverting the text does not reset
            ' it.
            g_formChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Reachable only in edit mode, because Load disables this button for "addNew".
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Me.lblMessage.Text = String.Empty
        Dim deletedName As String = TxtboxMembershipType.Text.Trim
        Select Case MessageBox.Show("Confirm deletion of " & deletedName, "Are you sure?",
                                    MessageBoxButtons.OKCancel,
                                   MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.OK
                ' Deletion targets g_recordID, the ID the list's Edit passed.
                membershipDB.DeleteMembershipTypeRecord()
                g_message = deletedName & " deleted"
                navigation.backwardNav()
                Me.Close()
            Case Windows.Forms.DialogResult.Cancel

        End Select
    End Sub


End Class
