''' <summary>
''' Lists the membership records of the first selected person in a grid and sends the user on to
''' add, edit, delete or attach records. Forms pass state through shared globals: g_peopleIDs
''' chooses the person, g_mode and g_requestingForm tell the next form how it was opened, g_recordID
''' names the chosen record, and g_message carries a status line between forms. Loading runs in a
''' fixed order: common setup copies globals into labels, then the records are fetched and bound,
''' and only then is focus placed. Grid actions check that exactly one row is selected before
''' reading its ID from the first grid column.
''' </summary>
Public Class Frm1PCOMemberships
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced by the database call at load, so it can be Nothing when no data came back.
    ''' </summary>
    Dim dsPCOMemberships As New DataSet
    Private Sub Frm1PCOMemberships_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "PCO Memberships"
            ' Common setup runs before the fetch so the identification, photo and message are
            ' shown even if loading records fails.
            SetFormCommonCode()
            getPCOMemberships()
            SetInitialValues()

            ' Focus and AcceptButton both point at the close button, so Enter closes the form.
            BtnClose.Select()
            BtnClose.Focus()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            ' The full stack trace goes to the log, while the user sees only a generic message and
            ' the form stays open.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1PCOMemberships.Frm1PCOMemberships_Load: " &
                                       ex.Message & " : " & ex.StackTrace)

            MessageBox.Show("Error occurred during form loading")
        End Try

    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_pcoIdentification
        m_requestingForm = g_requestingForm
        picboxPhoto.Image = g_pcoPhoto
        lblMessage.Text = g_message

        Dim myICON = New System.Drawing.Icon(My.Resources.myIcon)
        Me.Icon = myICON
        ' Remove(0, 4) drops the first four characters of the form name, so "Frm1PCOMemberships"
        ' shows as "PCOMemberships" in the caption.
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)

    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub getPCOMemberships()
        ' Only the first person ID is used; an empty list makes this index throw, and the Load
        ' handler's catch reports it.
        dsPCOMemberships = membershipDB.GetMembershipRecords("dtMembershipDetailRecords", g_peopleIDs(0))
        ' OrElse short-circuits, so the table lookup never runs on a Nothing dataset; with zero
        ' rows the grid stays unbound.
        If dsPCOMemberships Is Nothing OrElse dsPCOMemberships.Tables("dtMembershipDetailRecords").Rows.Count = 0 Then
            ' pass
        Else
            FillGrid()
        End If
    End Sub

    Private Sub FillGrid()

        dgvPCOMemberships.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvPCOMemberships
            ' Binding creates one column per table column, so the column names used below must
            ' match the table's names.
            .DataSource = dsPCOMemberships.Tables("dtMembershipDetailRecords")
        End With

        ' ID stays in the grid but hidden, because edit and delete read column index 0 to get the
        ' record ID.
        With dgvPCOMemberships.Columns("ID")
            .Width = .MinimumWidth
            .Visible = False
        End With
        With dgvPCOMemberships.Columns("membershipType")
            .Width = 80
            .HeaderText = "Type"
        End With
        With dgvPCOMemberships.Columns("receivedDate")
            .Width = 100
            .HeaderText = "Rec'd Date"
        End With
        With dgvPCOMemberships.Columns("expirationDate")
            .Width = 100
            .HeaderText = "Exp. Date"
        End With
        With dgvPCOMemberships.Columns("amount")
            .Width = 100
            .HeaderText = "Amount"
            ' "c" formats as currency for the current culture, e.g. 25 shows as $25.00 under
            ' en-US.
            .DefaultCellStyle.Format = "c"
        End With
        With dgvPCOMemberships.Columns("notes")
            .HeaderText = "Notes"
        End With

    End Sub
    Private Function ValidData() As Boolean
        Return True
    End Function
    Private Sub SetInitialValues()
    End Sub
    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' The prompt appears only when CheckForFormChanges reports changes. Yes runs the save
        ' handler, No clears the shared message and closes, and Cancel keeps the form open.
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?",
                "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()

                Case DialogResult.Cancel
                    Exit Sub
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty

        If ValidData() Then
            ' pass
        End If
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            System.Diagnostics.Process.Start("https://www.userguide.example/ZALRINIX-User-Guide-V2/adding_and_managing_membership_information.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try

    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The target form reads g_mode and g_requestingForm to know it is creating a record and
        ' which form to return to.
        g_mode = "addNew"

        g_requestingForm = Me.Name
        g_navChoice = "Frm1Membership"
        navigation.forwardNav(g_navChoice)

    End Sub

    Private Sub getMembershipEntry()
        g_message = String.Empty
        Dim row As Integer = 0
        If dgvPCOMemberships.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a membership"
        ElseIf dgvPCOMemberships.SelectedRows.Count = 1 Then
            ' Only one row is selected here, so the first selected row found is the one; its
            ' column 0 value becomes the record ID the membership form loads.
            For row = 0 To dgvPCOMemberships.RowCount - 1
                If dgvPCOMemberships.Rows(row).Selected Then
                    g_recordID = CLng(dgvPCOMemberships.Item(0, row).Value)
                    Exit For
                End If
            Next
            g_navChoice = "Frm1Membership"
            navigation.forwardNav(g_navChoice)
        ElseIf dgvPCOMemberships.SelectedRows.Count > 1 Then
            lblMessage.Text = "You may select only one membership"
        End If

    End Sub

    Private Sub dgvPCOMemberships_DoubleClick(sender As Object, e As EventArgs) Handles dgvPCOMemberships.DoubleClick
        ' Double-clicking a row goes through the same edit path as the Edit button.
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The mode and requesting form must be set before getMembershipEntry, because that method
        ' navigates away.
        g_mode = "edit"
        g_requestingForm = Me.Name
        getMembershipEntry()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        If dgvPCOMemberships.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a membership"
        ElseIf dgvPCOMemberships.SelectedRows.Count = 1 Then
            Dim result As DialogResult
            ' With one selected row the loop shows at most one confirmation; on Cancel it just
            ' finishes without deleting.
            For row As Integer = 0 To dgvPCOMemberships.Rows.Count - 1
                If dgvPCOMemberships.Rows(row).Selected Then
                    g_recordID = CLng(dgvPCOMemberships.Item(0, row).Value)
                    result = MessageBox.Show("Confirm Deletion of membership",
                                             "Are you sure?",
                                             MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If result = DialogResult.OK Then
                        ' After the delete, the master record is refreshed and a status message is
                        ' set for the previous form. The code then navigates back and closes, and
                        ' Exit Sub ends the loop.
                        membershipDB.DeleteMembership(g_recordID)
                        cMemberShip.updateTheMasterRecord()
                        g_message = "Membership Deleted"
                        navigation.backwardNav()
                        Me.Close()
                        Exit Sub
                    End If
                End If
            Next
        ElseIf dgvPCOMemberships.SelectedRows.Count > 1 Then
            lblMessage.Text = "Please select only one membership"
        End If
    End Sub

    Private Sub PicboxAttachments_Click(sender As Object, e As EventArgs) Handles PicboxAttachments.Click
        g_navChoice = "Frm1Attachments"
        AllowSingleSelection(g_navChoice)

    End Sub

    ''' <summary>
    ''' The parameter has the same name as the global g_navChoice and hides it inside this method.
    ''' </summary>
    Private Sub AllowSingleSelection(g_navChoice As Object)
        ' Attachments need exactly one person: zero or several only set a message, and one opens
        ' the target in addNew mode.
        Select Case g_peopleIDs.Count
            Case 0
                lblMessage.Text = "Please select a PCO"
            Case 1
                g_mode = "addNew"
                navigation.forwardNav(g_navChoice)
            Case Is > 1
                lblMessage.Text = "Please select only one PCO"
            Case Else
        End Select
    End Sub


End Class
