''' <summary>
''' The attachments (photos, documents, videos, notes) of the current person, animal, event or
''' rescue, as g_artifactEntity says: Person is g_peopleIDs(0), Animal g_animalID, Event g_eventID,
''' Rescue g_rescueID. Add and Edit open Frm1Attachment; a document is opened by writing it to a
''' file and starting that file.
''' </summary>
Public Class Frm1Attachments
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Reloaded by GetTheArtifactList after each delete. The grid is bound directly to its
    ''' dtArtifacts table.
    ''' </summary>
    Dim dsArtifacts As New DataSet
    ''' <summary>
    ''' Only the ID of the entity named by g_artifactEntity is set. The others stay 0, which the
    ''' list query and the sum in BtnOpen_Click depend on.
    ''' </summary>
    Dim m_peopleID As Integer = 0
    Dim m_animalID As Integer = 0
    Dim m_eventID As Integer = 0

    ''' <summary>
    ''' Any failure while setting up or filling the grid is logged and reported once, and the form
    ''' stays open.
    ''' </summary>
    Private Sub Frm1Attachments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Attachments"
            SetFormCommonCode()
            GetTheArtifactList()
            BtnClose.Select()
            Me.AcceptButton = BtnClose
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Attachments.Frm1Attachments_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        ' The owner and the header come from the globals of the entity being shown.
        Select Case g_artifactEntity
            Case "Person"
                ' g_peopleIDs must hold at least one entry. The first entry is the person shown.
                m_peopleID = CInt(g_peopleIDs(0))
                lblObjectIdentification.Text = g_pcoIdentification
                picboxPhoto.Image = g_pcoPhoto
            Case "Animal"
                m_animalID = CInt(g_animalID)
                lblObjectIdentification.Text = g_animalIdentification
                picboxPhoto.Image = g_animalPhoto
            Case "Event"
                m_eventID = CInt(g_eventID)
                lblObjectIdentification.Text = g_eventIdentification
                picboxPhoto.Image = g_eventPhoto
            Case "Rescue"
                ' A rescue sets none of the three IDs, so all of them stay 0.
                lblObjectIdentification.Text = CStr(g_rescueIdentification)
                picboxPhoto.Image = g_photo
        End Select
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub GetTheArtifactList()
        dsArtifacts = artifactsDB.GetTheArtifactList("dtArtifacts", g_artifactEntity, m_peopleID, m_animalID, m_eventID)
        If dsArtifacts Is Nothing Then Exit Sub
        dgvAttachments.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
        dgvAttachments.DataSource = dsArtifacts.Tables("dtArtifacts")
        ' ID stays as the hidden column 0; Edit, Delete and Open read it from there. A grid may
        ' make no column for the image BLOBs, so each is hidden only where it exists.
        For Each hidden As String In {"ID", "image500", "imageThumbnail", "source"}
            If dgvAttachments.Columns.Contains(hidden) Then dgvAttachments.Columns(hidden).Visible = False
        Next
        ' These five columns are read by name with no Contains check, so the list query must
        ' return them. A missing column throws, and the Load handler reports it.
        dgvAttachments.Columns("artifactDate").HeaderText = "Date"
        dgvAttachments.Columns("artifactType").HeaderText = "Type"
        dgvAttachments.Columns("title").HeaderText = "Title"
        dgvAttachments.Columns("publicityRank").HeaderText = "Publicity Rank"
        With dgvAttachments.Columns("notes")
            .HeaderText = "Notes"
            .Width = 300
        End With
        ' With nothing selected at the start, Edit, Delete and Open ask for a selection instead of
        ' acting on the first row.
        dgvAttachments.ClearSelection()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        g_mode = "addNew"
        ' 0 marks that there is no record. Frm1Attachment chooses between insert and update by
        ' g_mode.
        g_recordID = 0
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Attachment"
        forwardNav(g_navChoice)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If dgvAttachments.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an attachment"
            Exit Sub
        End If
        g_mode = "edit"
        ' Cells(0) is the hidden ID column. Only the first selected row is used, even when several
        ' are selected.
        g_recordID = CLng(dgvAttachments.SelectedRows(0).Cells(0).Value)
        g_requestingForm = Me.Name
        g_navChoice = "Frm1Attachment"
        forwardNav(g_navChoice)
    End Sub

    Private Sub dgvAttachments_DoubleClick(sender As Object, e As EventArgs) Handles dgvAttachments.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If dgvAttachments.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select an attachment"
            Exit Sub
        End If
        ' The title is read before the delete so the message can still name the attachment
        ' afterwards.
        Dim title As String = CStr(dgvAttachments.SelectedRows(0).Cells("title").Value)
        ' Only Yes deletes. No and Cancel both fall through and do nothing.
        Select Case MessageBox.Show("Are you sure you want to delete this attachment?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                If artifactsDB.DeleteArtifact(CInt(dgvAttachments.SelectedRows(0).Cells(0).Value)) Then
                    lblMessage.Text = title & " deleted"
                Else
                    lblMessage.Text = title & " not deleted"
                End If
                ' The list is reloaded after either outcome so the grid matches the database.
                GetTheArtifactList()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Writes the selected document (or video) to a file of its own name in the temp folder and
    ''' starts that file with the program the system has for it.
    ''' </summary>
    Private Sub BtnOpen_Click(sender As Object, e As EventArgs) Handles BtnOpen.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        If dgvAttachments.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a document"
            Exit Sub
        End If
        Dim artifactType As String = CStr(dgvAttachments.SelectedRows(0).Cells("artifactType").Value)
        Dim title As String = CStr(dgvAttachments.SelectedRows(0).Cells("title").Value)
        If artifactType <> "Document" AndAlso artifactType <> "Video" Then
            lblMessage.Text = "Please select a document"
            Exit Sub
        End If
        ' For Person, Animal and Event only one of the three IDs is nonzero, so the sum equals
        ' that owner's ID. For a rescue the sum is 0.
        Dim ownerID As Integer = m_peopleID + m_animalID + m_eventID
        Dim ds As DataSet = artifactsDB.GetArtifactByArtifactTypeId(g_artifactEntity, artifactType, ownerID)
        If ds Is Nothing Then Exit Sub
        ' The selected grid row is matched to a stored row by title. If two attachments share a
        ' type and a title, the first one found is opened.
        For Each row As DataRow In ds.Tables("dtArtifacts").Rows
            If CStr(row("title")) = title AndAlso Not IsDBNull(row("documents")) Then
                ' The stored file name keeps its extension, which lets the system choose the
                ' program to open it. File.WriteAllBytes overwrites any earlier file of the same
                ' name in the temp folder.
                Dim filePath As String = Path.Combine(Path.GetTempPath(), CStr(row("fileName")))
                File.WriteAllBytes(filePath, CType(row("documents"), Byte()))
                Try
                    System.Diagnostics.Process.Start(filePath)
                Catch ex As Exception
                    lblMessage.Text = "No program found to open " & CStr(row("fileName"))
                End Try
                Exit Sub
            End If
        Next
        ' Reached when no stored row matches the title, or when the matching row holds no document
        ' bytes.
        lblMessage.Text = "Please select a document"
    End Sub

End Class
