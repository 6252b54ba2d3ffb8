''' <summary>
''' The sponsorship levels of the current event (g_eventID): the list, adding a level and deleting
''' the event's levels. Frm1EventDonation offers these levels to a donor.
''' </summary>
Public Class Frm1EventSponsorshipLevels
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Replaced on every GetSponsorshipLevels call; its table is the grid's DataSource.
    ''' </summary>
    Dim dsLevels As New DataSet

    Private Sub Frm1EventSponsorshipLevels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Sponsorship Levels"
            SetFormCommonCode()
            GetSponsorshipLevels()
            TxtboxName.Select()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1EventSponsorshipLevels.Frm1EventSponsorshipLevels_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' Identification and photo come from the event globals, not from a PCO.
        lblObjectIdentification.Text = g_eventIdentification
        picboxPhoto.Image = g_eventPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetSponsorshipLevels()
        dsLevels = eventsDB.GetAllRecordsSponsorshipLevelsTable("dtEventSponsorshipLevel", g_eventID)
        ' With no result, the grid and the level number keep their previous contents.
        If dsLevels Is Nothing Then Exit Sub
        dgvLevels.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvLevels.DataSource = dsLevels.Tables("dtEventSponsorshipLevel")
        ' Every column is hidden first, so only level, name and criteria show, whatever else the
        ' table returns; those three column names must exist in it.
        For Each col As DataGridViewColumn In dgvLevels.Columns
            col.Visible = False
        Next
        With dgvLevels.Columns("level")
            .Visible = True
            .Width = 60
            .HeaderText = "Level"
        End With
        With dgvLevels.Columns("name")
            .Visible = True
            .Width = 150
            .HeaderText = "Name"
        End With
        With dgvLevels.Columns("criteria")
            .Visible = True
            .Width = 300
            .HeaderText = "Criteria"
        End With
        ' The next level number is offered for the next entry.
        numupdLevel.Value = dsLevels.Tables("dtEventSponsorshipLevel").Rows.Count + 1
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Function ValidData() As Boolean
        ' Two passes: the label turns red on the first, and the message and focus are set on the
        ' second before returning False.
        For i = 0 To 1
            If TxtboxName.Text.Trim.Length = 0 Then
                lblName.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = "Sponsorship level name is required"
                    TxtboxName.Focus()
                    Return False
                End If
            Else
                lblName.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If Not ValidData() Then Exit Sub
        Dim sponsorshipLevel As New cEventSponsorshipLevel
        sponsorshipLevel.eventID = g_eventID
        ' The level is whatever numupdLevel holds; after a reload with two levels listed it
        ' suggests 3.
        sponsorshipLevel.level = CInt(numupdLevel.Value)
        sponsorshipLevel.name = TxtboxName.Text.Trim
        sponsorshipLevel.criteria = TxtboxCriteria.Text.Trim
        If Not eventsDB.InsertSponsorshipLevel(sponsorshipLevel) Then
            MessageBox.Show("Error occurred during inserting sponsorship level", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The message is shown directly rather than through g_message, since the form stays open.
        lblMessage.Text = sponsorshipLevel.name & " saved"
        TxtboxName.Text = String.Empty
        TxtboxCriteria.Text = String.Empty
        ' Reloading shows the new row and raises the suggested level by one.
        GetSponsorshipLevels()
    End Sub

    ''' <summary>
    ''' eventsDB deletes all levels of an event at once; there is no single-level delete.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        Select Case MessageBox.Show("Confirm deletion of all sponsorship levels of this event", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case DialogResult.OK
                ' Every level of g_eventID is removed in one call.
                If Not eventsDB.DeleteEventSponsorshipLevels(g_eventID) Then
                    MessageBox.Show("Error occurred deleting sponsorship levels", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
                lblMessage.Text = "Sponsorship levels deleted"
                ' After deleting, the table is empty, so the suggested level goes back to 0 + 1 =
                ' 1.
                GetSponsorshipLevels()
            Case DialogResult.Cancel
        End Select
    End Sub

End Class
