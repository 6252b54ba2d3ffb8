''' <summary>
''' Lets the user end one person's membership in a group. On load it reads that member's master
''' record, then fills and locks the position and the active date. It limits the inactive date to
''' the range from the member's active date to today. Field values are captured once loading is
''' done, so Close can spot edits and offer to save them. After the user confirms, Save inserts an
''' inactive "Detail" record, updates the master record, sets the shared message and navigates back.
''' State passes through shared globals: the group ID, the first selected person ID and the message
''' text.
''' </summary>
Public Class Frm1DeactivateGroupMember
    Private m_requestingForm As String = String.Empty
    Private m_initialTitle As String = String.Empty
    ''' <summary>
    ''' Both initial dates start as today, but SetInitialValues replaces them on load.
    ''' </summary>
    Private m_initialDateActive As Date = Today.Date
    Private m_initialDateInActive As Date = Today.Date
    Private m_initialNotes As String = String.Empty
    ''' <summary>
    ''' If the master update fails and Save is pressed again, this flag skips a second detail insert
    ''' and only the master update is retried.
    ''' </summary>
    Private m_detailInserted As Boolean = False
    Private Sub Frm1DeactivateGroupMember_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Deactivate Group Member"
            ' This must run first, because it stores Me.Width in g_formWidth, which the centring
            ' calculation below reads.
            SetFormCommonCode()

            lblGroupName.Text = g_groupName
            Dim labelWidth As Integer
            labelWidth = lblTitle.Size.Width
            labelWidth = lblGroupName.Size.Width
            ' The offset is half the form width minus half the label width; an 800-wide form and a
            ' 200-wide label give 400 - 100 = 300.
            lblGroupName.Location = New Point(lblGroupName.Location.X, CInt(g_formWidth / 2) - labelWidth / 2)
            lblGroupName.Location = New Point(lblGroupName.Location.Y, 50)

            ' get the master record of the dtGroupMemberMasterRecord table
            Dim ds As DataSet = Nothing
            ' Only the first selected person ID is used. If the table has no rows, Rows(0) throws,
            ' and the Catch logs the error and shows the load error.
            ds = groupsDB.GetMasterRecord("dtGroupMemberMasterRecord", CInt(g_peopleIDs(0)), g_groupID)

            ' set some of the form fields from the database
            TxtboxPositionInGroup.Text = ds.Tables("dtGroupMemberMasterRecord").Rows(0)("positionInGroup")
            TxtboxPositionInGroup.Enabled = False
            dtpDateActive.Enabled = False
            ' This runs before memberDateActive is read; that date becomes both the locked active
            ' date and the earliest allowed inactive date.
            cImportantGroupDates.getMaxAndMinDates()
            dtpDateActive.Value = cImportantGroupDates.memberDateActive
            dtpDateInactive.MinDate = cImportantGroupDates.memberDateActive
            ' The inactive date can fall anywhere from the active date up to today, never in the
            ' future.
            dtpDateInactive.MaxDate = Today.Date

            ' set initial values  
            SetInitialValues()

            ' set focus to the save button
            BtnSave.Select()
            BtnSave.Focus()
            ' Pressing Enter triggers Save.
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1DeactivateGroupMember.Frm1DeactivateGroupMember_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        ' set form width globally
        g_formWidth = Me.Width
        ' display the member photo
        picboxPhoto.Image = g_pcoPhoto

        ' set the form header
        lblObjectIdentification.Text = g_pcoIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        ' add this form to the list of open forms
        g_inputForms.Add(Me.Name)

        ' Set the icon for this form
        Dim appIcon As New Icon(My.Resources.myIcon)
        Me.Icon = appIcon

        ' add the app name and version to the top of the form
        Dim FormName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & FormName

        ' align the controls in common locations on the forms - must be done after all updates are made
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        ' Set the color of the form and controls
        CommonHelper.setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' The shared key handler gets the Close and Save buttons; the other button slots are
        ' Nothing.
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub
    Private Function ValidData() As Boolean
        Return True
    End Function

    Private Sub SetInitialValues()
        ' load initial values of some fields
        m_initialTitle = TxtboxPositionInGroup.Text.Trim
        m_initialDateActive = dtpDateActive.Value.Date
        m_initialDateInActive = dtpDateInactive.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns True at the first field that differs. Text is compared trimmed and dates by day
    ''' only, so added spaces or a time of day do not count as edits.
    ''' </summary>
    Private Function CheckForFormChanges()
        ' compare current values to initial values for some fields
        If TxtboxPositionInGroup.Text.Trim <> m_initialTitle Then Return True
        If dtpDateActive.Value.Date <> m_initialDateActive Then Return True
        If dtpDateInactive.Value.Date <> m_initialDateInActive Then Return True
        If TxtboxNotes.Text.Trim <> m_initialNotes Then Return True
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' Yes runs the full save path, which asks its own confirmation and closes the
                    ' form only when both database steps succeed.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    ' Discarding clears the shared message so no stale text carries over.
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
        If ValidData() = False Then
        Else
            Select Case MessageBox.Show("Deactivate this member?  This cannot be undone", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                Case DialogResult.OK

                    Dim record As New cGroupMember
                    Dim result As Boolean

                    ' The record marks the person inactive as of the chosen inactive date, with
                    ' the trimmed notes and position.
                    record.active = False
                    record.actionDate = dtpDateInactive.Value.Date
                    record.groupID = g_groupID
                    record.notes = TxtboxNotes.Text.Trim
                    record.personID = CLng(g_peopleIDs(0))
                    record.rectype = "Detail"
                    record.positionInGroup = TxtboxPositionInGroup.Text.Trim

                    If Not m_detailInserted Then
                        result = groupsDB.InsertDetailRecord(record)
                        If result = False Then
                            MessageBox.Show("Error occurred adding detail record", "Error", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                        m_detailInserted = True
                    End If

                    ' The master update runs only after the detail insert has succeeded; if it
                    ' fails, the form stays open for a retry.
                    result = cGroupMember.updateTheMasterRecord()
                    If result = False Then
                        MessageBox.Show("Error occurred updating master record", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If

                    ' The shared message is set before navigating back and closing.
                    g_message = "Person is now a former member of this group"
                    ZALRINIX.One.navigation.backwardNav()
                    Me.Close()


                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            lblMessage.Text = String.Empty
            ' Both the on-form and shared messages are cleared; if the help page cannot be opened,
            ' a notice is shown instead of an error.
            g_message = String.Empty
            System.Diagnostics.Process.Start("https://www.userguide-docs.example/User-Guide-V2/groups.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    ''' <summary>
    ''' Makes the inactive date and notes editable again.
    ''' </summary>
    Private Sub enableControls()
        dtpDateInactive.Enabled = True
        TxtboxNotes.Enabled = True
    End Sub
End Class
