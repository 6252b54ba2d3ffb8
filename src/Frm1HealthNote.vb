''' <summary>
''' One health note of the animal. In "edit" mode the note g_recordID is changed; in any other mode a
''' new note dated today is added for g_animalID.
''' </summary>
Public Class Frm1HealthNote

    ''' <summary>
    ''' Filled from g_requestingForm when the form loads; nothing else in this form reads or changes
    ''' it.
    ''' </summary>
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The trimmed note text as it stood once loading finished. CheckForFormChanges compares
    ''' against it, so an edit that only adds or removes spaces at either end does not count as a
    ''' change.
    ''' </summary>
    Private m_initialNotes As String = String.Empty

    ''' <summary>
    ''' SetInitialValues has to run after GetInfo has filled the text box; run earlier, an existing
    ''' note would look changed and Close would ask to save it. Any exception is logged and
    ''' reported, and the form stays open.
    ''' </summary>
    Private Sub Frm1HealthNote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Health Note"
            SetFormCommonCode()
            ' The comparison is exact and case-sensitive, so an empty mode or any other value
            ' opens the form for a new note.
            If g_mode = "edit" Then
                GetInfo()
            Else
                ' A new note has no record to delete yet.
                BtnDelete.Enabled = False
                dtpNoteDate.Value = Today.Date
            End If
            ' Only the text of a note can change; it keeps the date it was written.
            dtpNoteDate.Enabled = False

            SetInitialValues()
            TxtboxNotes.Select()
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1HealthNote.Frm1HealthNote_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    ''' <summary>
    ''' Each load adds this form's name to g_inputForms. Frm1Home's Close handler matches open form
    ''' names against that list and brings a matching input form to the front before it asks whether
    ''' to exit.
    ''' </summary>
    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(My.Resources.myIcon)
        ' Drops the first four characters of the form name, so "Frm1HealthNote" becomes "HealthNote".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reads only row 0. A Nothing dataset, an empty table or a null column leaves the matching
    ''' control as it was, so a missing note loads as blank text.
    ''' </summary>
    Private Sub GetInfo()
        Dim ds As DataSet = healthDB.GetOneHealthRecord("dtHealthNote", g_recordID)
        If ds IsNot Nothing AndAlso ds.Tables("dtHealthNote").Rows.Count > 0 Then
            If Not IsDBNull(ds.Tables("dtHealthNote").Rows(0).Item("actionDate")) Then
                dtpNoteDate.Value = CDate(ds.Tables("dtHealthNote").Rows(0).Item("actionDate"))
            End If
            If Not IsDBNull(ds.Tables("dtHealthNote").Rows(0).Item("notes")) Then
                TxtboxNotes.Text = ds.Tables("dtHealthNote").Rows(0).Item("notes")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text made only of spaces counts as blank. A valid result turns the label back to
    ''' ControlText, which clears the red left by an earlier failed check.
    ''' </summary>
    Private Function ValidData() As Boolean
        If TxtboxNotes.Text.Trim.Length = 0 Then
            lblMessage.Text = "Notes cannot be blank"
            lblNotes.ForeColor = Color.Red
            TxtboxNotes.Focus()
            Return False
        End If
        lblNotes.ForeColor = SystemColors.ControlText
        Return True
    End Function

    Private Sub SetInitialValues()
        m_initialNotes = TxtboxNotes.Text.Trim
    End Sub

    Private Function CheckForFormChanges() As Boolean
        Return TxtboxNotes.Text.Trim <> m_initialNotes
    End Function

    ''' <summary>
    ''' Yes runs the save handler, which closes the form only if the save succeeds. A blank note or
    ''' a failed save leaves the form open with its message. No clears g_message and closes without
    ''' saving. Cancel does nothing.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If CheckForFormChanges() Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
            End Select
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty
        ' Validation comes first, so a blank note never reaches the database.
        If Not ValidData() Then Exit Sub

        Dim note As New cAnimalHealth
        note.notes = TxtboxNotes.Text.Trim
        Dim ok As Boolean
        If g_mode = "edit" Then
            ok = healthDB.UpdateNote(note)
            g_message = g_animalNames(0) & " Health note modified"
        Else
            note.type = "Note"
            note.status = "Complete"
            ' A new note always gets these fixed values for type, status, sort order and date.
            note.sortOrder = 15
            note.actionDate = Today.Date
            ok = healthDB.InsertAnimalHealthRecord(note)
            ' g_recordID is replaced by the new record's ID only when the insert succeeds; on
            ' failure it keeps its earlier value.
            If ok Then g_recordID = healthDB.GetNoteRecordIDJustAdded()
            g_message = g_animalNames(0) & " Health note added"
        End If

        ' On failure the form stays open with the entered text, and no navigation takes place.
        If Not ok Then
            g_message = String.Empty
            lblMessage.Text = "Error - no updates occurred"
            Exit Sub
        End If

        navigation.backwardNav()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves everything unchanged. After OK, the form navigates back and closes whether or
    ''' not the delete succeeded; only the message that is passed on differs.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty
        If MessageBox.Show("Confirm deletion of this health note", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            If healthDB.DeleteRecord(g_recordID) Then
                g_message = g_animalNames(0) & " Health note deleted"
            Else
                g_message = g_animalNames(0) & " Health note not deleted"
            End If
            navigation.backwardNav()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears both this form's label and the shared g_message before the notice is shown.
    ''' </summary>
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

End Class
