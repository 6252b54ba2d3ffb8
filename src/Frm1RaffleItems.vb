''' <summary>
''' Lists the current event's raffle items in a grid and lets the user regroup them, turn them into
''' auction items, copy cells, or open or delete one record. On load the form takes its header,
''' photo, message and return target from shared globals, then GetTheItemsList queries eventsDB,
''' FillGrid binds and formats the columns, and SelectRows reselects the row whose ID equals
''' g_recordID. Each regroup or conversion writes the selected IDs into g_recordID one at a time and
''' then reloads the list, so the last row touched is selected again after the refresh.
''' populateItemIds copies the selection into the shared g_itemIDs, g_peopleIDs and related lists,
''' which edit and delete read before handing off through g_requestingForm, g_recordID and the
''' navigation module.
''' </summary>
Public Class Frm1RaffleItems
    Dim dsAuctionRaffleItems As New DataSet
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1RaffleItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Raffle Items"
            ' The header must be filled in before the list loads, because SetFormCommonCode also
            ' takes the saved g_message that a returning navigation leaves for this form.
            SetFormCommonCode()

            BtnEdit.Enabled = True
            BtnDelete.Enabled = True

            GetTheItemsList()

            BtnClose.Select()
            BtnClose.Focus()
            Dim button As IButtonControl = BtnClose           'this makes that button the default and hitting Enter is the same as clicking it 
            Me.AcceptButton = button
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1RaffleItems.Frm1RaffleItems_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_eventIdentification
        picboxPhoto.Image = g_eventPhoto
        m_requestingForm = g_requestingForm  'saves the requesting form to return when done with this form
        lblMessage.Text = g_message

        'Put application icon and name in title bar
        Dim ico As New Icon(My.Resources.myIcon)
        Me.Icon = ico
        ' Remove(0, 4) drops the first four characters, so a form named "Frm1RaffleItems" shows
        ' "RaffleItems" in the title bar. A form name shorter than four characters would make
        ' Remove throw.
        Dim formName As String = Me.Name.Remove(0, 4) 'removes the "Frm1" from the name of this form
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formName

        'center title label
        Call CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        Call CommonHelper.setControlsOne(CObj(Me))
    End Sub

    Private Sub GetTheItemsList()
        'get the items of this type once
        If Not dsAuctionRaffleItems Is Nothing Then
            ' Clearing the columns as well as the rows lets FillGrid rebuild them from the newly
            ' bound table. Without this, a reload could keep the old grid columns.
            dsAuctionRaffleItems.Clear()
            dgvItems.Columns.Clear()
        End If
        Dim itemType As String = "Raffle Item"
        ' The call returns a new DataSet that replaces the cleared one. The grid is filled only
        ' when the table named "dtAuctionRaffleItems" has rows, so an empty result leaves the grid
        ' with no columns.
        dsAuctionRaffleItems = eventsDB.GetTheItemsList(itemType, "dtAuctionRaffleItems", g_eventID)
        If Not dsAuctionRaffleItems Is Nothing AndAlso dsAuctionRaffleItems.Tables("dtAuctionRaffleItems").Rows.Count > 0 Then FillGrid()
    End Sub
    Private Sub FillGrid()
        Me.dgvItems.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)

        With dgvItems
            .DataSource = dsAuctionRaffleItems.Tables("dtAuctionRaffleItems")
        End With

        ' Columns are looked up by the names of the fields in the returned table. If a name is
        ' missing, the With block gets Nothing and setting its properties throws.
        With dgvItems.Columns("ID")
            .Visible = False
        End With
        With dgvItems.Columns("personID")
            .Visible = False
        End With
        With dgvItems.Columns("lastName")
            .Width = 85
            .HeaderText = "Last Name"
            .Visible = True
        End With
        With dgvItems.Columns("firstName")
            .Width = 85
            .HeaderText = "First Name"
        End With
        With dgvItems.Columns("phone")
            .Width = 85
            .HeaderText = "Phone"
            .Visible = True
        End With
        With dgvItems.Columns("email")
            .Width = 85
            .HeaderText = "Email"
        End With
        With dgvItems.Columns("auctionRaffleItem")
            .Width = 225
            .HeaderText = "Item(s)"
        End With
        With dgvItems.Columns("auctionRaffleGroup")
            .Width = 50
            .HeaderText = "Group"
        End With
        With dgvItems.Columns("amount")
            .Width = 60
            ' The "c" format shows the amount as currency in the current culture, for example 25
            ' as $25.00 under en-US.
            .DefaultCellStyle.Format = "c"
            .HeaderText = "Amount"
        End With

        SelectRows()
    End Sub

    Private Sub SelectRows()
        Dim i As Integer

        'select the last record edited
        Me.dgvItems.ClearSelection()

        ' A one-row grid always selects that row, whatever g_recordID holds.
        If dgvItems.Rows.Count = 1 Then
            dgvItems.Rows(0).Selected = True
            Exit Sub
        End If

        ' When g_recordID is 0 or below, nothing is selected. Cells(0) is the hidden ID column, so
        ' this matches on the record ID and not on the row position. If no row matches, the scroll
        ' loop below finds no selection and leaves the scroll position as it was.
        If g_recordID > 0 Then
            For i = 0 To dgvItems.RowCount - 1
                If g_recordID = dgvItems.Rows(i).Cells(0).Value Then
                    dgvItems.Rows(i).Selected = True
                    Exit For
                End If
            Next

            'scroll to the selected item
            For i = 0 To dgvItems.RowCount - 1
                If dgvItems.Rows(i).Selected = True Then
                    dgvItems.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call CommonHelper.frmKeyDown(e, Me, BtnClose)
    End Sub
    Private Function ValidData() As Boolean
        'no data entered on this screen
        Return True
    End Function
    Private Sub SetInitialValues()
    End Sub
    Private Function CheckForFormChanges()
        Return False
    End Function

    Private Sub BtnGo_Click(sender As Object, e As EventArgs) Handles BtnGo.Click
        If Me.dgvItems.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select an item"
            Exit Sub
        End If

        ' The value from the NumericUpDown is converted to Integer when it is assigned, so it
        ' becomes a whole group number.
        Dim newGroup As Integer = Me.numupdwnNewGrp.Value
        Dim i As Integer
        ' Updates run row by row in grid order and stop at the first failure. Rows already updated
        ' keep their new group, and the list is not reloaded in that case.
        For i = 0 To dgvItems.Rows.Count - 1
            If dgvItems.Rows(i).Selected = True Then
                ' g_recordID is overwritten for each selected row. After the loop it holds the
                ' last selected ID, so the reload below selects that row again.
                g_recordID = dgvItems.Item(0, i).Value
                Dim success As Boolean = eventsDB.UpdateItemGroup(newGroup, g_recordID, g_eventID)
                If success = False Then
                    MessageBox.Show("Error occurred group update", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Next
        lblMessage.Text = "Raffle group(s) modified"
        GetTheItemsList()
    End Sub
    Private Sub populateItemIds()
        ' All five lists are cleared first, so they describe only the current selection. The lists
        ' are kept in step, so index n in each refers to the same grid row.
        g_peopleIDs.Clear()
        g_peopleNames.Clear()
        g_itemIDs.Clear()
        g_itemNames.Clear()
        g_rowNumbers.Clear()

        If dgvItems.RowCount > 0 Then
            Dim i As Integer
            For i = 0 To dgvItems.RowCount - 1
                If dgvItems.Rows(i).Selected = True Then
                    ' Cells 0, 1 and 2 are read by position, so these depend on the column order
                    ' of the returned table. The item name is read by column name.
                    g_itemIDs.Add(dgvItems.Rows(i).Cells(0).Value)
                    g_peopleIDs.Add(dgvItems.Rows(i).Cells(1).Value)
                    g_peopleNames.Add(dgvItems.Rows(i).Cells(2).Value)
                    g_itemNames.Add(dgvItems.Rows(i).Cells("auctionRaffleItem").Value)
                    g_rowNumbers.Add(i)   'these are the row numbers in the datagrid
                End If
            Next
        End If
    End Sub
    Private Sub BtnPrintDescription_Click(sender As Object, e As EventArgs)
        populateItemIds()
        If g_itemIDs.Count = 0 Then
            lblMessage.Text = "Please select an item"
            Return
        End If
    End Sub
    Private Sub BtnPrintReminder_Click(sender As Object, e As EventArgs) Handles BtnPrintReminder.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        ' The items are gathered only so that an empty selection can be rejected here.
        ' switchToAuctionItems then reads the grid selection directly.
        populateItemIds()
        Dim itemCount As Integer = g_itemIDs.Count
        If itemCount = 0 Then
            lblMessage.Text = "Please select item(s)"
            Exit Sub
        End If
        switchToAuctionItems()
    End Sub
    Private Sub switchToAuctionItems()
        If Me.dgvItems.SelectedRows.Count = 0 Then
            lblMessage.Text = "You must select an item"
            Exit Sub
        End If

        Dim itemType As String = "Auction Item"
        Dim i As Integer
        For i = 0 To dgvItems.Rows.Count - 1
            If dgvItems.Rows(i).Selected = True Then
                g_recordID = dgvItems.Item(0, i).Value
                ' Each selected record is switched to the "Auction Item" type one at a time. On
                ' the first failure the loop stops and the list is not reloaded.
                Dim success As Boolean = eventsDB.MoveBetweenAuctionRaffle(itemType, g_recordID, g_eventID)
                If success = False Then
                    MessageBox.Show("Error occurred group update", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Next
        lblMessage.Text = "Item(s) are now auction items"
        ' Only the row and item lists are cleared here. g_peopleIDs and g_peopleNames keep the
        ' last selection until populateItemIds runs again.
        g_rowNumbers.Clear()
        g_itemIDs.Clear()
        g_itemNames.Clear()
        GetTheItemsList()
    End Sub
    Private Sub BtnClose_Click_1(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Try
            System.Diagnostics.Process.Start("https://help.example/User-Guide-V2/adding_and_managing_event_records.htm")
        Catch ex As System.Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub
    Private Sub dgvItems_DoubleClick(sender As Object, e As EventArgs) Handles dgvItems.DoubleClick
        Call BtnEdit_Click(sender, e)
    End Sub
    Private Sub BtnCopySection_Click(sender As Object, e As EventArgs) Handles BtnCopySection.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If dgvItems.SelectedCells.Count > 0 Then
            Try
                ' SelectedCells counts the selection and GetClipboardContent builds text from the
                ' selected cells. An ExternalException means the clipboard was busy or locked, and
                ' the user can simply retry.
                If Me.dgvItems.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                    ' Add the selection to the clipboard.
                    Clipboard.SetDataObject(dgvItems.GetClipboardContent())
                    lblMessage.Text = "Selection Copied"
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                lblMessage.Text = "The Clipboard could not be accessed. Please try again."
            End Try
        Else
            lblMessage.Text = "You must select some content"
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        g_mode = "edit"
        ' Edit works on exactly one selected item. With no selection, or with more than one, it
        ' only sets a message.
        populateItemIds()
        If g_itemIDs.Count = 0 Then
            lblMessage.Text = "Please select an item"
        ElseIf g_itemIDs.Count = 1 Then
            ' Before moving forward, g_requestingForm and g_recordID are set so that the donation
            ' form knows which record to open and which form to return to.
            g_requestingForm = Me.Name
            g_recordID = g_itemIDs(0)
            peopleDB.SetPCOGlobals()
            g_mode = "edit"
            g_navChoice = "Frm1EventDonation"
            navigation.forwardNav(g_navChoice)
        Else
            lblMessage.Text = "Please select only one item"
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        populateItemIds()
        If g_itemIDs.Count = 0 Then
            lblMessage.Text = "Please select an item"
        ElseIf g_itemIDs.Count = 1 Then
            g_requestingForm = Me.Name
            g_recordID = g_itemIDs(0)
            Dim answer As Integer
            answer = MessageBox.Show("Are you sure you want to delete this donation?", "Are you sure?",
                                      MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' The DialogResult returned is compared as a number. Only Yes goes on to delete, while
            ' No and Cancel leave the form unchanged.
            Select Case answer
                Case DialogResult.Yes
                    eventsDB.DeleteEventPersonnel(g_recordID)
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Cancel
                    Exit Sub
            End Select
            ' g_message is set before navigating back so that SetFormCommonCode shows it in
            ' lblMessage when the form opens again.
            g_message = "Donation of raffle item deleted"
            g_requestingForm = Me.Name
            ' After a delete the form navigates back (reopening itself) instead of reloading its list.
            navigation.backwardNav()
            Me.Close()
        Else
            lblMessage.Text = "Please select only one item"
        End If
    End Sub
End Class
