' Windows form for adding or editing one group record: name, notes, activation date and, when
' editing, deactivation date. Load reads the shared g_mode to choose between add and edit, fills
' the controls from the database in edit mode, then records their starting values. Close, save and
' the change-tracking handler compare the current controls against those starting values. Save and
' delete write through groupsDB, leave a status text in g_message, call navigation.backwardNav and
' close the form.
Imports System
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Public Class Frm1Group
    ''' <summary>
    ''' Copied from g_requestingForm during load.
    ''' </summary>
    Dim m_requestingForm As String = String.Empty
    Dim m_active As Boolean = False

    Dim dsGroup As New DataSet

    ''' <summary>
    ''' Starting values compared by CheckForFormChanges; they are overwritten by SetInitialValues
    ''' once load has filled the controls.
    ''' </summary>
    Dim m_initialName As String = String.Empty
    Dim m_initialDateActive As Date = Today.Date
    Dim m_initialDateInactive As Date = Today.Date
    Dim m_initialNotes As String = String.Empty

    Private Sub Frm1Group_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Group"
            SetFormCommonCode()

            ' Any g_mode other than "addNew" or "edit" falls through, leaving the controls blank
            ' and the delete button enabled.
            Select Case g_mode
                Case "addNew"
                    ' delete is disabled
                    BtnDelete.Enabled = False
                    dtpDateInactive.Visible = False
                    lblDateInactive.Visible = False
                    dtpDateActive.Value = Today.Date
                Case "edit"
                    getGroup()
                    ' In edit mode the deactivation picker is shown only for inactive groups. This
                    ' reads row 0 directly, so an empty or missing result raises here and is
                    ' caught below.
                    If dsGroup.Tables("dtGroups").Rows(0).Item("active") = True Then
                        dtpDateInactive.Visible = False
                        lblDateInactive.Visible = False
                    End If
            End Select
            ' Capping both pickers at today stops either date being set in the future.
            dtpDateActive.MaxDate = Today.Date
            dtpDateInactive.MaxDate = Today.Date
            TxtboxGroupName.Select()
            ' Must run after the mode branch has filled the controls, so that loaded data does not
            ' count as a user change.
            SetInitialValues()
            AcceptButton = BtnSave
            BtnSave.Focus()
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Group.Frm1Group_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_objectIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        ' Registers the form's name in the shared g_inputForms list.
        g_inputForms.Add(Me.Name)
        Dim userIcon As New Icon(My.Resources.myIcon)
        Me.Icon = userIcon
        ' Drops the first four characters of the form name for the title bar: "Frm1Group" becomes
        ' "Group".
        Dim titleString As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + titleString
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub getGroup()
        Try
            dsGroup = groupsDB.GetGroupById("dtGroups", g_groupID)
            ' A null DataSet or a zero-row table leaves the controls empty. DBNull name or notes
            ' become an empty string.
            If Not dsGroup Is Nothing AndAlso dsGroup.Tables("dtGroups").Rows.Count > 0 Then
                TxtboxGroupName.Text = CStr(IIf(Not IsDBNull(dsGroup.Tables("dtGroups").Rows(0).Item("groupName")),
                                           dsGroup.Tables("dtGroups").Rows(0).Item("groupName"), String.Empty))

                TxtboxNotes.Text = CStr(IIf(Not IsDBNull(dsGroup.Tables("dtGroups").Rows(0).Item("notes")),
                                            dsGroup.Tables("dtGroups").Rows(0).Item("notes"), String.Empty))

                m_active = dsGroup.Tables("dtGroups").Rows(0).Item("active")
                ' The stored date is converted to a short date string and assigned back to the
                ' picker. The time part is discarded, which matches the date-only comparison in
                ' CheckForFormChanges.
                dtpDateActive.Value = Convert.ToDateTime((dsGroup.Tables("dtGroups").Rows(0).Item("dateActive"))).ToShortDateString
                dtpDateInactive.Value = Convert.ToDateTime((dsGroup.Tables("dtGroups").Rows(0).Item("dateInactive"))).ToShortDateString

            End If
        Catch ex As Exception
            MessageBox.Show("Error")
        End Try
    End Sub

    Private Sub disableControls()
        TxtboxGroupName.Enabled = False
        TxtboxNotes.Enabled = False
        dtpDateActive.Enabled = False
        dtpDateInactive.Enabled = False
    End Sub

    Private Sub enableControls()
        TxtboxGroupName.Enabled = True
        dtpDateActive.Enabled = True
        dtpDateInactive.Enabled = True
        TxtboxNotes.Enabled = True
    End Sub

    Private Function ValidData()
        ' When the trimmed name is empty, the loop ends on its second pass with the label red, the
        ' message set, focus on the name box and False returned. A non-empty name returns True
        ' without touching the label colour.
        For i = 0 To 1
            If TxtboxGroupName.Text.Trim.Length = 0 Then
                lblGroupName.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Group Name is required"
                    TxtboxGroupName.Focus()
                    Return False
                End If
                lblGroupName.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Trimmed text and date-only values are stored so that they compare on the same terms as
    ''' CheckForFormChanges.
    ''' </summary>
    Private Sub SetInitialValues()
        m_initialName = TxtboxGroupName.Text.Trim
        m_initialDateActive = dtpDateActive.Value.Date
        m_initialDateInactive = dtpDateInactive.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Trailing spaces or a changed time of day do not count as changes. For example, "Team "
    ''' against an initial "Team" returns False.
    ''' </summary>
    Private Function CheckForFormChanges()
        If TxtboxGroupName.Text.Trim <> m_initialName Then Return True
        If dtpDateActive.Value.Date <> m_initialDateActive Then Return True
        If dtpDateInactive.Value.Date <> m_initialDateInactive Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            ' Yes goes through the normal save path, which only closes the form if validation
            ' passes. Cancel leaves the form open unchanged.
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes the close and save buttons to the shared key handler. The remaining slots are
        ' unused for this form.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If ValidData() Then
            Try
                lblMessage.Text = String.Empty
                g_message = String.Empty
                Dim c As New cGroups()

                c.groupName = TxtboxGroupName.Text.Trim
                c.notes = TxtboxNotes.Text.Trim
                ' Name, notes and activation date are copied; the deactivation picker is read
                ' only when an existing group is modified.
                c.dateActive = dtpDateActive.Value.Date

                ' New groups are always saved as active. The deactivation date is set on the
                ' cGroups object only in the update branch.
                If g_mode = "addNew" Then
                    c.active = True
                    Dim saved As Boolean = groupsDB.AddNewGroup(c)
                    If saved Then
                        g_message = c.groupName + " saved"
                    Else
                        g_message = "Error"
                    End If
                    ' Reads back the new ID so that the following screens can use the group just
                    ' added, whether or not the insert reported success.
                    g_groupID = groupsDB.GetIDOfGroupJustAdded()
                Else
                    c.dateInactive = dtpDateInactive.Value.Date
                    Dim saved As Boolean = groupsDB.UpdateGroup(c, g_groupID)
                    If saved Then
                        g_message = c.groupName + " modified"
                    Else
                        g_message = "Error"
                    End If
                End If
                ' Navigation runs before Close, and g_message carries the result text to the next
                ' screen.
                navigation.backwardNav()
                Me.Close()
            Catch ex As Exception
                CommonHelper.WriteErrorLog("Error occurred:  Frm1Group.BtnSave_Click: " + ex.Message + " : " + ex.StackTrace)
                MessageBox.Show("Error occurred while saving")
            End Try
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            g_message = String.Empty
            System.Diagnostics.Process.Start("https://www.helpdesk.example/User-Guide-V2/groups.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

    ''' <summary>
    ''' The date pickers report only on CloseUp, so a date typed without opening the dropdown is not
    ''' flagged here. g_formChanged is only ever set to True by this handler, never reset.
    ''' </summary>
    Sub Control_Changed(sender As Object, e As EventArgs) Handles TxtboxNotes.TextChanged,
                                                                  TxtboxGroupName.TextChanged,
                                                                  dtpDateActive.CloseUp,
                                                                  dtpDateInactive.CloseUp
        If CheckForFormChanges() Then
            g_formChanged = True
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        ' The member lookup takes no argument here, so it depends on shared state to select the
        ' group. Any existing member blocks the deletion.
        Dim dsData As DataSet = groupsDB.GetGroupMembersForSingleGroup("dtGroupMembers")
        g_groupMemberRecordsCount = dsData.Tables("dtGroupMembers").Rows.Count

        If g_groupMemberRecordsCount > 0 Then
            lblMessage.Text = "Cannot delete this group; members exist"
            Return
        End If

        Select Case MessageBox.Show("Confirm Deletion of" + vbCrLf + g_groupName, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                groupsDB.deleteGroup()
                ' Doubling "&" keeps it literal when shown in a label: "A&B Deleted" becomes "A&&B
                ' Deleted".
                g_message = (g_groupName + " Deleted").Replace("&", "&&")
                ' Clears the shared row selection and the group ID so that no later screen refers
                ' to the deleted group.
                g_rowNumbers.Clear()
                g_groupID = 0
                navigation.backwardNav()
                Me.Close()
            Case DialogResult.No
            Case DialogResult.Cancel
        End Select
    End Sub

End Class
