''' <summary>
''' Shows the current event's auction items in a grid and lets the user regroup, convert to raffle
''' items, copy, edit or delete the selected rows. On load it copies shared global state (event
''' identification, photo, message, requesting form) into the controls. It then fetches the item
''' dataset through eventsDB, and FillGrid binds it, lays out the columns and restores the selection
''' from g_recordID. Action handlers read the selected rows either directly by row index or through
''' populateItemIds, which copies the selection into shared global lists that other forms read.
''' After database updates the grid is rebuilt through GetTheItemsList, while edit and delete hand
''' control to other forms by setting g_requestingForm, g_recordID and g_mode and calling the
''' navigation helpers.
''' </summary>
Public Class Frm1AuctionItems
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Holds the table "dtAuctionRaffleItems" that is bound to the grid; each reload replaces this
    ''' DataSet object with the one eventsDB returns.
    ''' </summary>
    Dim dsAuctionRaffleItems As New DataSet
    ''' <summary>
    ''' Any exception here is written to the error log with its stack trace and reported only by a
    ''' generic message, so the form can still open partly filled.
    ''' </summary>
    Private Sub Frm1AuctionItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Auction Items"
            Call SetFormCommonCode()
            Dim w As Integer = 0
            w = lblTitle.Size.Width
            Call GetTheItemsList()
            BtnClose.Select()
            BtnClose.Focus()
            ' Focus and AcceptButton both go to BtnClose, so pressing Enter right after loading
            ' closes the form.
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AuctionItems.Frm1AuctionItems_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_eventIdentification
        picboxPhoto.Image = g_eventPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name for the title bar, so
        ' "Frm1AuctionItems" becomes "AuctionItems"; a name shorter than four characters would
        ' make Remove throw.
        Dim formName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + formName

        Call CommonControlLocationOne(lblTitle, lblMessage, Me)
        Call setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key handling is delegated to the shared frmKeyDown with this form's Close and Save
        ' buttons; the unused button slots are passed Nothing.
        Call frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub GetTheItemsList()
        If Not dsAuctionRaffleItems Is Nothing Then
            dsAuctionRaffleItems.Clear()
            ' Clearing the columns lets the next DataSource assignment generate a fresh column set
            ' for FillGrid to configure.
            dgvItems.Columns.Clear()
        End If
        Dim xIDClass As String = "Auction Item"
        ' The class string limits the query to auction items of g_eventID, so any item moved to
        ' another class drops out on the next reload.
        dsAuctionRaffleItems = eventsDB.GetTheItemsList(xIDClass, "dtAuctionRaffleItems", g_eventID)
        If Not dsAuctionRaffleItems Is Nothing Then
            ' FillGrid runs only when at least one row comes back; otherwise the grid is left with
            ' its columns cleared.
            If dsAuctionRaffleItems.Tables("dtAuctionRaffleItems").Rows.Count > 0 Then Call FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Each column named below must be present in the returned table, because every With block
    ''' dereferences the column looked up by that name.
    ''' </summary>
    Private Sub FillGrid()
        dgvItems.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        With dgvItems
            .DataSource = dsAuctionRaffleItems.Tables("dtAuctionRaffleItems")
        End With
        '
        With dgvItems.Columns("ID")
            ' ID and personID are hidden but still occupy cells 0 and 1, which the selection and
            ' button code read by position.
            .Visible = False
        End With
        '
        With dgvItems.Columns("personID")
            .Visible = False
        End With
        '
        'fill last name column
        With dgvItems.Columns("lastName")
            .Width = 90
            .HeaderText = "Last Name"
            .Visible = True
        End With
        '
        'fill first name column
        With dgvItems.Columns("firstName")
            .Width = 90
            .HeaderText = "First Name"
        End With

        'fill contact column
        With dgvItems.Columns("phone")
            .Width = 90
            .HeaderText = "Phone"
            .Visible = True
        End With

        'fill email column
        With dgvItems.Columns("email")
            .Width = 130
            .HeaderText = "Email"
        End With

        'fill item column
        With dgvItems.Columns("auctionRaffleItem")
            .Width = 125
            .HeaderText = "Item(s)"
        End With

        With dgvItems.Columns("auctionRaffleGroup")
            .Width = 90
            .HeaderText = "Group"
        End With

        With dgvItems.Columns("amount")
            .Width = 90
            ' The "c" format shows the amount as currency in the current culture, for example 25
            ' as $25.00 under en-US.
            .DefaultCellStyle.Format = "c"
            .HeaderText = "Amount"
        End With

        Call SelectRows()
    End Sub
    ''' <summary>
    ''' A lone row is always selected; otherwise the row whose first cell equals g_recordID is
    ''' selected and scrolled to the top, so an ID of 42 found in row 7 makes row 7 the first
    ''' displayed row.
    ''' </summary>
    Private Sub SelectRows()
        dgvItems.ClearSelection()
        If dgvItems.Rows.Count = 1 Then
            dgvItems.Rows(0).Selected = True
            Exit Sub
        End If
        If g_recordID > 0 Then
            For x As Integer = 0 To dgvItems.RowCount - 1

                If g_recordID = dgvItems.Rows(x).Cells(0).Value Then
                    dgvItems.Rows(x).Selected = True
                    Exit For
                End If
            Next
            ' If no row matched g_recordID, nothing is selected and the scroll position stays
            ' unchanged.
            For x As Integer = 0 To dgvItems.RowCount - 1
                If dgvItems.Rows(x).Selected = True Then
                    dgvItems.FirstDisplayedScrollingRowIndex = x
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            Process.Start("https://help.example/User-Guide-V2/adding_and_managing_event_records.htm")
        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    ''' <summary>
    ''' Empties five global lists, then appends values for each selected row in grid order, so the
    ''' lists stay parallel by index.
    ''' </summary>
    Private Sub populateItemIds()
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_itemIDs.Clear()
        g_itemNames.Clear()
        g_rowNumbers.Clear()
        If dgvItems.RowCount > 0 Then
            For i As Integer = 0 To dgvItems.RowCount - 1
                If dgvItems.Rows(i).Selected = True Then
                    g_itemIDs.Add(dgvItems.Rows(i).Cells(0).Value)
                    g_peopleIDs.Add(dgvItems.Rows(i).Cells(1).Value)
                    ' The third cell is read by position, while the item name is read by column
                    ' name.
                    g_peopleNames.Add(dgvItems.Rows(i).Cells(2).Value)
                    g_itemNames.Add(dgvItems.Rows(i).Cells("auctionRaffleItem").Value)
                    g_rowNumbers.Add(i)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Updates rows in order and stops at the first failure, leaving the earlier rows changed and
    ''' the grid not reloaded; after success g_recordID holds the last updated ID, so SelectRows
    ''' reselects that row.
    ''' </summary>
    Private Sub BtnGo_Click(sender As Object, e As EventArgs) Handles BtnGo.Click
        If dgvItems.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select an item"
            Exit Sub
        End If
        ' Convert.ToInt32 rounds the up-down control's decimal value to the nearest integer, with
        ' halves going to the even number.
        Dim grp As Integer = Convert.ToInt32(numupdwnNewGrp.Value)
        For i As Integer = 0 To dgvItems.Rows.Count - 1
            If dgvItems.Rows(i).Selected = True Then
                g_recordID = dgvItems.Item(0, i).Value
                Dim blnOK As Boolean = eventsDB.UpdateItemGroup(grp, g_recordID, g_eventID)
                If blnOK = False Then
                    MessageBox.Show("Error occurred group update", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Next
        lblMessage.Text = "Auction group(s) modified"
        Call GetTheItemsList()
    End Sub
    Private Sub switchToAuctionItems()
        If dgvItems.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select an item"
            Exit Sub
        End If
        Dim strAuctionRaffleItem As String = "Raffle Item"
        For i As Integer = 0 To dgvItems.Rows.Count - 1
            If dgvItems.Rows(i).Selected = True Then
                g_recordID = dgvItems.Item(0, i).Value
                ' Moves each selected row into the "Raffle Item" class, one database call per row.
                Dim blnOK As Boolean = eventsDB.MoveBetweenAuctionRaffle(strAuctionRaffleItem, g_recordID, g_eventID)
                If blnOK = False Then
                    MessageBox.Show("Error occurred group update", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Next
        lblMessage.Text = "Item(s) are now raffle items"
        ' Only three of the lists filled by populateItemIds are cleared; g_peopleIDs and
        ' g_peopleNames keep the previous selection.
        g_rowNumbers.Clear()
        g_itemIDs.Clear()
        g_itemNames.Clear()
        Call GetTheItemsList()
    End Sub

    Private Sub BtnSwitchRaffle_Click(sender As Object, e As EventArgs) Handles BtnSwitchRaffle.Click
        g_message = String.Empty

        lblMessage.Text = String.Empty
        g_mode = "view"
        Call populateItemIds()
        Dim w As Integer = g_itemIDs.Count
        ' populateItemIds counts the selected rows, so the switch only runs when at least one row
        ' is selected.
        If w = 0 Then
            lblMessage.Text = "Please select an item(s)"
            Exit Sub
        End If
        Call switchToAuctionItems()
    End Sub

    Private Sub dgvItems_DoubleClick(sender As Object, e As EventArgs) Handles dgvItems.DoubleClick
        ' Double-clicking follows the same single-selection rules as the Edit button.
        Call BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnCopySelection_Click(sender As Object, e As EventArgs) Handles BtnCopySelection.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        If dgvItems.SelectedCells.Count > 0 Then
            Try
                If dgvItems.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' GetClipboardContent copies the selected cells as set by the grid's
                    ' ClipboardCopyMode; ExternalException is raised when another process holds
                    ' the clipboard.
                    Clipboard.SetDataObject(dgvItems.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
            Exit Sub
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Select Case dgvItems.SelectedRows.Count
            Case 0
                lblMessage.Text = "Please select an item"
                Exit Sub
            ' Exactly one selected row is required; its ID becomes g_recordID before personal
            ' information is loaded and the donation form opens in edit mode with this form
            ' recorded as the requester.
            Case Is = 1
                Call populateItemIds()
                g_requestingForm = Name
                g_recordID = g_itemIDs(0)
                Call cPeople.getPersonalInfo()
                g_mode = "edit"
                g_navChoice = "Frm1EventDonation"
                Call forwardNav(g_navChoice)
                Exit Sub
            Case Else
                lblMessage.Text = "Please select only one item"
                Exit Sub
        End Select
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty

        Call populateItemIds()

        If g_itemIDs.Count = 0 Then
            lblMessage.Text = "Please select an item"
            Exit Sub
        End If
        'check for multiple items selected
        If g_itemIDs.Count = 1 Then
            g_requestingForm = Name
            g_recordID = g_itemIDs(0)
            Dim response As DialogResult = MessageBox.Show("Are you sure you want to delete this donation?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case response
                Case DialogResult.Yes
                    eventsDB.DeleteEventPersonnel(g_recordID)
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Cancel
                    Exit Sub
            End Select
            ' The message is placed in g_message so the form reached by backwardNav can show it
            ' after this one closes.
            g_message = "Donation of auction item item deleted"
            g_requestingForm = Name
            backwardNav()
            Me.Close()
        Else
            'display a message
            lblMessage.Text = "Please select only one item"
            Exit Sub
        End If
    End Sub

End Class
