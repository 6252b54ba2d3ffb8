''' <summary>
''' Adds (g_mode "addNew") or edits (g_mode "edit", artifact ID in g_recordID) one attachment of
''' the person, animal, event or rescue named by g_artifactEntity. A photo is stored resized in
''' image500 and imageThumbnail; a document or video file in documents.
''' </summary>
Public Class Frm1Attachment
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Filled only in edit mode by getArtifact. In add mode it stays an empty DataSet with no
    ''' tables, so the Tables.Contains test in BtnSave_Click fails and no stored row is carried
    ''' over.
    ''' </summary>
    Dim dsArtifact As New DataSet
    ''' <summary>
    ''' The file name stored with the attachment being edited; a different path in TxtboxFileName
    ''' means a new file was picked.
    ''' </summary>
    Dim m_fileName As String = String.Empty

    ''' <summary>
    ''' SetFormCommonCode runs first to set the message and layout. In edit mode getArtifact then
    ''' fills the controls before focus goes to the title box. Any exception is written to the error
    ''' log with its stack trace and reported once, and the form stays open.
    ''' </summary>
    Private Sub Frm1Attachment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Attachment"
            SetFormCommonCode()
            If g_mode = "edit" Then
                getArtifact()
            End If
            TxtboxTitle.Select()
            Me.AcceptButton = BtnSave
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1Attachment.Frm1Attachment_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)
        Icon = New Icon(My.Resources.myIcon)
        ' Remove(0, 4) drops the first four characters of the form name, so Frm1Attachment is
        ' shown as Attachment.
        Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)
        Call CommonControlLocationOne(lblTitle, lblMessage, Me)
        Call setControlsOne(Me)
    End Sub

    Private Sub getArtifact()
        ' CInt narrows g_recordID, which the list form sets with CLng. An ID above
        ' Integer.MaxValue throws OverflowException here, and the Load handler catches it.
        dsArtifact = artifactsDB.GetArtifactByArtifactID("dtArtifact", CInt(g_recordID))
        ' With no DataSet or no row, the controls stay empty and m_fileName stays empty, so any
        ' file in the box is treated as new on save.
        If dsArtifact Is Nothing OrElse dsArtifact.Tables("dtArtifact").Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = dsArtifact.Tables("dtArtifact").Rows(0)
        ' Every control in grpboxType must be a RadioButton, or the For Each cast throws. A null
        ' type becomes an empty string, which matches no button text.
        For Each rb As RadioButton In grpboxType.Controls
            If rb.Text = CStr(IIf(IsDBNull(row("artifactType")), String.Empty, row("artifactType"))) Then rb.Checked = True
        Next
        TxtboxTitle.Text = CStr(IIf(IsDBNull(row("title")), String.Empty, row("title")))
        ' A null rank leaves the control at its current value. A stored rank outside the control's
        ' Minimum to Maximum range makes the Value setter throw.
        If Not IsDBNull(row("publicityRank")) Then numupdPublicityRank.Value = CInt(row("publicityRank"))
        TxtboxNotes.Text = CStr(IIf(IsDBNull(row("notes")), String.Empty, row("notes")))
        ' Only the bare file name is stored, because BtnSave_Click saves Path.GetFileName. The box
        ' starts with this name, so an untouched box still equals m_fileName.
        m_fileName = CStr(IIf(IsDBNull(row("fileName")), String.Empty, row("fileName")))
        TxtboxFileName.Text = m_fileName
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    ''' <summary>
    ''' Returns the text of the first checked button, or an empty string when none is checked.
    ''' BtnBrowse_Click, ValidData and BtnSave_Click all branch on this text.
    ''' </summary>
    Private Function CheckedType() As String
        For Each rb As RadioButton In grpboxType.Controls
            If rb.Checked Then Return rb.Text
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' The loop makes two passes. Pass 0 colours every empty required field red, or back to normal,
    ''' without stopping, so all problems show at once. Pass 1 stops at the first problem in the
    ''' order type, title, notes, shows its message and focuses it. For example, with an empty title
    ''' and empty notes, both labels turn red and the title message is shown.
    ''' </summary>
    Private Function ValidData() As Boolean
        For i As Integer = 0 To 1
            If CheckedType() = String.Empty Then
                grpboxType.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = Constants.ArtifactControlValidationMessage.ACVM_ERROR_YOU_MUST_INDICATE_A_TYPE
                    grpboxType.Focus()
                    Return False
                End If
            Else
                grpboxType.ForeColor = SystemColors.ControlText
            End If
            If TxtboxTitle.Text.Trim = String.Empty Then
                lblTitleOfArtifact.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = Constants.ArtifactControlValidationMessage.ACVM_ERROR_YOU_MUST_ENTER_A_TITLE
                    TxtboxTitle.Focus()
                    Return False
                End If
            Else
                lblTitleOfArtifact.ForeColor = SystemColors.ControlText
            End If
            If TxtboxNotes.Text.Trim = String.Empty Then
                lblNotes.ForeColor = Color.Red
                If i = 1 Then
                    lblMessage.Text = Constants.ArtifactControlValidationMessage.ACVM_ERROR_YOU_MUST_ENTER_NOTES
                    TxtboxNotes.Focus()
                    Return False
                End If
            Else
                lblNotes.ForeColor = SystemColors.ControlText
            End If
        Next
        Return True
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the file with the filter of the chosen type; a textual attachment has no file.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        lblMessage.Text = String.Empty
        ' The dialog filter follows the checked type. Textual needs no file, and with no type
        ' checked the user is told to pick one, so no dialog opens in either case.
        Select Case CheckedType()
            Case "Photo"
                OpenFileDialog1.Filter = Constants.FilesUploadContainer.BC_IMAGES_BMP_JPG_JPEG_GIF_PNG_PSD
            Case "Document"
                OpenFileDialog1.Filter = Constants.FilesUploadContainer.BC_DOCUMENTS_PDF_DOC_DOCX_XLS_XLSX_PPT
            Case "Video"
                OpenFileDialog1.Filter = Constants.FilesUploadContainer.BC_VIDEOS_MP4_WMV_FLV_MPG_MPEG_M2V_MKV_AVI_MOV
            Case "Textual"
                Exit Sub
            Case Else
                lblMessage.Text = Constants.ArtifactControlValidationMessage.ACVM_ERROR_YOU_MUST_INDICATE_A_TYPE
                Exit Sub
        End Select
        ' Clearing FileName keeps the dialog from pre-filling the previous pick.
        OpenFileDialog1.FileName = String.Empty
        ' Cancel leaves the text box as it was, so the current file is kept.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtboxFileName.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' The image is re-encoded as JPEG whatever its source format, so a PNG or GIF pick is stored
    ''' as JPEG bytes. Nothing in gives Nothing out.
    ''' </summary>
    Private Function ImageBytes(img As Image) As Byte()
        If img Is Nothing Then Return Nothing
        Using ms As New MemoryStream
            img.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Builds a cArtifact in layers, each overwriting the one before: first the owner from the
    ''' globals, then the stored row in edit mode, then the form fields, then any newly picked file.
    ''' The result is then inserted or updated.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        If Not ValidData() Then Exit Sub

        Dim artifact As New cArtifact
        artifact.artifactEntity = g_artifactEntity
        artifact.artifactDate = Today.Date
        ' Only the ID of the matching entity is set here. The other ID fields are left as
        ' cArtifact leaves them.
        Select Case g_artifactEntity
            Case "Person"
                artifact.personID = CInt(g_peopleIDs(0))
            Case "Animal"
                artifact.animalID = CInt(g_animalID)
            Case "Event"
                artifact.eventID = CInt(g_eventID)
            Case "Rescue"
                artifact.resqID = g_rescueID
        End Select
        If g_mode = "edit" AndAlso dsArtifact.Tables.Contains("dtArtifact") AndAlso dsArtifact.Tables("dtArtifact").Rows.Count > 0 Then
            ' The stored owner, date, file and content are kept unless a new file was picked.
            Dim row As DataRow = dsArtifact.Tables("dtArtifact").Rows(0)
            artifact.artifactEntity = CStr(row("artifactEntity"))
            ' These four ID columns are read with CInt, so they must hold numbers and not DBNull.
            artifact.personID = CInt(row("personID"))
            artifact.animalID = CInt(row("animalID"))
            artifact.eventID = CInt(row("eventID"))
            artifact.resqID = CInt(row("resqID"))
            artifact.artifactDate = Convert.ToDateTime(row("artifactDate"))
            artifact.source = CStr(IIf(IsDBNull(row("source")), String.Empty, row("source")))
            artifact.link = CStr(IIf(IsDBNull(row("link")), String.Empty, row("link")))
            artifact.fileName = m_fileName
            artifact.fileExtension = CStr(IIf(IsDBNull(row("fileExtension")), String.Empty, row("fileExtension")))
            If Not IsDBNull(row("image500")) Then artifact.image500 = CType(row("image500"), Byte())
            If Not IsDBNull(row("imageThumbnail")) Then artifact.imageThumbnail = CType(row("imageThumbnail"), Byte())
            If Not IsDBNull(row("documents")) Then artifact.documents = CType(row("documents"), Byte())
        End If
        ' The form fields overwrite the stored values in both modes.
        artifact.artifactType = CheckedType()
        artifact.title = TxtboxTitle.Text.Trim
        artifact.publicityRank = CInt(numupdPublicityRank.Value)
        artifact.notes = TxtboxNotes.Text.Trim
        artifact.lastModifiedDate = Date.Now
        artifact.lastModifiedBy = g_userID

        Dim filePath As String = TxtboxFileName.Text.Trim
        ' A file is read only when the box holds something other than the stored name. In edit
        ' mode an untouched box skips this block and keeps the stored bytes. A Textual attachment
        ' never reads a file, even if a path is in the box.
        If filePath <> String.Empty AndAlso filePath <> m_fileName AndAlso artifact.artifactType <> "Textual" Then
            artifact.fileName = Path.GetFileName(filePath)
            artifact.fileExtension = Path.GetExtension(filePath)
            ' A photo is resized twice from the same file, once into image500 and once into the
            ' thumbnail. documents is cleared, so changing the type away from Document leaves no
            ' old file bytes behind.
            If artifact.artifactType = "Photo" Then
                artifact.image500 = ImageBytes(ResizeImageHelper(filePath, Constants.ImageSetting.IS_LARGER_PHOTO_MAXWIDTH, Constants.ImageSetting.IS_LARGER_PHOTO_MAXHeight, 100))
                artifact.imageThumbnail = ImageBytes(ResizeImageHelper(filePath, Constants.ImageSetting.IS_MAXWIDTH, Constants.ImageSetting.IS_MAXHEIGHT, 100))
                artifact.documents = Nothing
            Else
                ' Any other type stores the whole file as read. The image columns are cleared for
                ' the same reason as documents above.
                artifact.documents = File.ReadAllBytes(filePath)
                artifact.image500 = Nothing
                artifact.imageThumbnail = Nothing
            End If
        End If

        If g_mode = "addNew" Then
            ' Only a new attachment gets a sequence number, computed from its type, its entity and
            ' the three owner IDs. An edit does not set sequenceNo.
            artifact.sequenceNo = artifactsDB.GetSequenceNoToAssign("dtArtifacts", artifact.artifactType, artifact.artifactEntity, artifact.personID, artifact.animalID, artifact.eventID)
            ' On failure the form stays open with its fields intact, so the save can be retried.
            If Not artifactsDB.InsertArtifact(artifact) Then
                MessageBox.Show("Error occurred during inserting attachment", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = artifact.title & " saved"
        Else
            If Not artifactsDB.UpdateArtifact(artifact, CInt(g_recordID)) Then
                MessageBox.Show("Error occurred during updating attachment", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            g_message = artifact.title & " modified"
        End If
        ' g_message is set before backwardNav so the form being returned to can show it.
        navigation.backwardNav()
        Me.Close()
    End Sub

End Class
