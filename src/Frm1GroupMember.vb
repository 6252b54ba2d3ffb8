''' <summary>
''' A Windows form adds or edits one detail record for a person in a group, holding the position, an
''' action date and notes. On load it reads shared g_ values for the mode, record ID, group and
''' person, and limits the date picker to the group's and member's active dates. In edit mode it
''' fills the controls from the stored record. It then records the starting values so Close can ask
''' about unsaved changes. Save builds a cGroupMember, inserts or updates it depending on
''' g_peopleMode, puts the result in g_message, updates the master record, navigates back and
''' closes.
''' </summary>
Public Class Frm1GroupMember
    Dim dsGroupMemberDetailRecord As New DataSet
    Dim m_requestingForm As String = String.Empty

    Dim m_initialTitle As String = String.Empty
    ''' <summary>
    ''' The three m_initial values hold trimmed text and a date without its time. SetInitialValues
    ''' captures them after loading, and CheckForFormChanges compares the controls against them.
    ''' </summary>
    Dim m_initialDate As DateTime = Today.Date
    Dim m_initialNotes As String = String.Empty

    Private Sub Frm1GroupMember_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            '----------------------------------------------------------------------
            lblTitle.Text = "Group Member"

            ' This must run before the centering below, because it sets g_formWidth from this
            ' form's width.
            SetFormCommonCode()

            lblGroupName.Text = g_groupName
            Dim Width As Integer = lblGroupName.Size.Width
            ' Centers the label across the form, for example a width of 600 and a label width of
            ' 200 give 300 - 100 = 200.
            lblGroupName.Location = New Point(lblGroupName.Location.X, CInt(g_formWidth / 2) - (Width / 2))
            lblGroupName.Location = New Point(lblGroupName.Location.Y, 50)

            ' This must run before the picker bounds are set, because the bounds read
            ' groupDateActive and the other date values that GetInfo uses.
            getMaxAndMinDates() ' in cImportantGroupDates.vb

            ' The default range runs from the group's activation date to today, and GetInfo
            ' narrows it in edit mode.
            dtpActionDate.MinDate = groupDateActive.Date
            dtpActionDate.MaxDate = Today.Date


            If g_peopleMode = "edit" Then
                GetInfo()
            End If

            TxtboxPositionInGroup.Focus()

            ' This runs after GetInfo so the loaded record becomes the baseline. Without that
            ' order, closing an unchanged edit would still offer to save.
            SetInitialValues()

            BtnSave.Select()
            BtnSave.Focus()

            ' Pressing Enter triggers Save.
            AcceptButton = BtnSave


        Catch ex As Exception

            WriteErrorLog("Error occurred:  Frm1GroupMember.Frm1GroupMember_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")

        End Try


    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width

        lblObjectIdentification.Text = g_pcoIdentification
        picboxPhoto.Image = g_pcoPhoto

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        ' Adds this form's name to the shared g_inputForms list.
        g_inputForms.Add(Me.Name)

        Dim MyAppIcon As New Icon(My.Resources.myIcon)
        Me.Icon = MyAppIcon
        ' Removing the first four characters turns "Frm1GroupMember" into "GroupMember" for the
        ' window caption.
        Dim thisForm As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + thisForm

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)

    End Sub

    Private Sub GetInfo()

        ' Loads the "dtGroupMember" table for g_recordID, and only row 0 is read. If no rows come
        ' back, the controls keep their defaults.
        dsGroupMemberDetailRecord = GetMemberDetailRecord("dtGroupMember", g_recordID)

        If dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows.Count > 0 Then

            ' A null field leaves its control unchanged.
            If (IsDBNull(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("positionInGroup"))) Then
                ' NOTE:  if any of the fields could be null, then need to check for null values
            Else
                TxtboxPositionInGroup.Text = CType(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("positionInGroup"), String)
            End If


            If (IsDBNull(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("actionDate"))) Then
                ' NOTE:  if any of the fields could be null, then need to check for null values
            Else
                ' The date becomes a short date string and is converted back when assigned, so any
                ' time portion is lost.
                dtpActionDate.Value = Convert.ToDateTime(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("actionDate")).ToShortDateString 'shows time...not needed
            End If

            If (IsDBNull(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("notes"))) Then
                ' NOTE:  if any of the fields could be null, then need to check for null values
            Else
                TxtboxNotes.Text = CType(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("notes"), String)
            End If

            ' The active flag picks the label and the picker range. An active record runs from
            ' group activation to member inactivation, and an inactive record runs from member
            ' activation to group inactivation. In either case, a value of "1900-01-01" means no
            ' end date, so today becomes the upper bound.
            If CType(dsGroupMemberDetailRecord.Tables("dtGroupMember").Rows(0)("active"), Boolean) = True Then
                lblActiveInactive.Text = "Date Active in Group"
                dtpActionDate.MinDate = groupDateActive.Date

                If memberDateInactive = "1900-01-01" Then
                    dtpActionDate.MaxDate = Today.Date
                Else
                    dtpActionDate.MaxDate = memberDateInactive.Date
                End If

            Else
                lblActiveInactive.Text = "Date Inactive in Group"
                dtpActionDate.MinDate = memberDateActive.Date
                If groupDateInactive = "1900-01-01" Then
                    dtpActionDate.MaxDate = Today.Date
                Else
                    dtpActionDate.MaxDate = groupDateInactive
                End If

            End If

        Else
            ' No record found for the requested recordID
        End If

    End Sub

    Private Sub enableControls()

        TxtboxNotes.Enabled = True
        TxtboxPositionInGroup.Enabled = True
        dtpActionDate.Enabled = True

    End Sub

    Private Sub disableControls()

        TxtboxNotes.Enabled = False
        TxtboxPositionInGroup.Enabled = False
        dtpActionDate.Enabled = False

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Keyboard handling is passed to frmKeyDown with the Close and Save buttons.
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Returns True in every case, because each of the three fields may be blank or always has a
    ''' value.
    ''' </summary>
    Private Function ValidData() As Boolean


        'This section verifys that fields are filled in properly.  The return FALSE leaves the user here.

        ' position in group - Allow blank entry

        ' action date - is required so no need to test

        ' notes - allow blank


        Return True

    End Function

    Private Sub SetInitialValues()
        m_initialTitle = TxtboxPositionInGroup.Text.Trim
        m_initialDate = dtpActionDate.Value.Date
        m_initialNotes = TxtboxNotes.Text.Trim

    End Sub

    ''' <summary>
    ''' Returns True at the first field that differs, comparing trimmed text and dates without time.
    ''' No return type is declared, so the caller wraps the result in CBool.
    ''' </summary>
    Private Function CheckForFormChanges()

        If TxtboxPositionInGroup.Text.Trim <> m_initialTitle Then
            Return True
        End If

        If dtpActionDate.Value.Date <> m_initialDate Then
            Return True
        End If

        If TxtboxNotes.Text.Trim <> m_initialNotes Then
            Return True
        End If

        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Dim result As DialogResult

        If CBool(CheckForFormChanges()) Then
            ' Yes runs Save, which closes the form itself. No clears g_message and closes. Cancel
            ' leaves the form open with its edits.
            result = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            Select Case result
                Case System.Windows.Forms.DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case System.Windows.Forms.DialogResult.No
                    g_message = String.Empty
                    Close()
                Case System.Windows.Forms.DialogResult.Cancel
            End Select
        Else
            Close()
        End If


    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        Try

            ' Clears old messages so only this save's result is left in g_message.
            lblMessage.Text = String.Empty
            g_message = String.Empty


            If ValidData() Then

                Dim PlaceholderOneToUpdate As New cGroupMember
                With PlaceholderOneToUpdate
                    .groupID = g_groupID
                    ' The person comes from the first element of g_peopleIDs.
                    .personID = g_peopleIDs(0)
                    .rectype = "Detail"
                    .actionDate = dtpActionDate.Value.Date
                    .positionInGroup = TxtboxPositionInGroup.Text.Trim
                    ' Every saved record has rectype "Detail" and active set to True, whatever was
                    ' loaded.
                    .active = True
                    .notes = TxtboxNotes.Text.Trim
                End With

                ' "addNew" inserts a record, and any other mode updates record g_recordID.
                If g_peopleMode = "addNew" Then

                    Dim status As Boolean = InsertDetailRecord(PlaceholderOneToUpdate)

                    If status = True Then
                        g_message = "Group Member Saved"
                    Else
                        g_message = "Error"
                    End If

                    BtnSave.Focus()
                    AcceptButton = BtnSave

                Else

                    Dim status As Boolean = UpdateMemberDetailRecord(PlaceholderOneToUpdate, g_recordID)

                    If status = True Then
                        g_message = "Group Member Modified"
                    Else
                        g_message = "Error"
                    End If

                    BtnSave.Focus()
                    AcceptButton = BtnSave
                End If

                ' The master record is updated after the insert or update, whether the save
                ' succeeded or not.
                cGroupMember.updateTheMasterRecord()

                ' backwardNav runs before Close here, and the result goes back through g_message.
                backwardNav()

                Close()

            End If


        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1GroupMember.BtnSave_Click: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error")

        End Try

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click

        Try

            lblMessage.Text = String.Empty
            g_message = String.Empty

            ' If starting the help page throws, a message box is shown instead.
            Process.Start("https://www.help.example/user-guide-v2/groups.htm")

        Catch ex As Exception

            MessageBox.Show("Document not complete yet")

        End Try
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        ' Any answer other than OK cancels the deletion.
        Dim result2 As DialogResult = MessageBox.Show("Confirm deletion of group member", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result2 <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        '*****************************************************************************

        deleteMember()

        ' The message is set without checking the result of deleteMember, and Close runs before
        ' backwardNav here.
        g_message = "Group Member Deleted"

        Close()

        backwardNav()


    End Sub

End Class
