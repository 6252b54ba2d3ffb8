''' <summary>
''' Edits one diary entry, using shared globals set by the requesting form (g_mode, g_recordID,
''' g_animalIDs, g_animalNames) rather than constructor arguments. On load the form copies those
''' globals into its controls and loads the stored record unless adding. It then snapshots the date
''' and notes so Close can detect unsaved edits. Save validates the notes, writes one record per
''' animal ID and leaves a status text in g_message for the parent form before navigating back.
''' Delete removes the record named by g_recordID after confirmation.
''' </summary>
Public Class Frm1DiaryEntry

    Private m_requestingForm As String = String.Empty  ' What form is requesting this one ?

    'Diary entry
    Dim m_diaryDate As Date = "1900-01-01"
    Dim m_diaryEntry As String = String.Empty
    Private Sub Frm1DiaryEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Try
            lblTitle.Text = String.Empty
            SetFormCommonCode()
            ' "addNew" has no stored record yet, so Delete is disabled and GetInfo is skipped; any
            ' other mode loads the record g_recordID points to.
            If g_mode = "addNew" Then
                BtnDelete.Enabled = False
            Else
                GetInfo()   '----- Retrieve All data for the given animal
            End If

            ' The snapshot must follow GetInfo so loaded values count as unchanged; taken earlier,
            ' Close would ask to save an untouched record.
            SetInitialValues() 'Initialise values at start 

            BtnSave.Focus()
        Catch ex As Exception
            ' If loading fails, the snapshot is still taken from whatever the controls hold, so
            ' closing does not report phantom changes.
            SetInitialValues()
            lblMessage.Text = "Error - unable to load diary entry: " & ex.Message
        End Try
    End Sub
    Private Sub SetFormCommonCode()

        'Code that is common to setup on all forms 
        g_formWidth = Me.Width
        lblObjectIdentification.Text = g_animalIdentification
        picboxPhoto.Image = g_animalPhoto
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)  'Handles a form invoked by different ones

        Me.Icon = New Icon(My.Resources.myIcon)
        ' Drops the first four characters of the form name, e.g. "Frm1DiaryEntry" becomes
        ' "DiaryEntry" in the window title.
        Dim shortFormName = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & shortFormName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        frmKeyDown(e, Me, BtnClose, BtnSave, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub
    Private Sub GetInfo()

        Dim ds As DataSet
        'g_recordID was set on the requesting form 
        ds = DiaryDB.GetDiaryRecordById("dtDiaryRecords", g_recordID)

        ' Only the first returned row is read. A null column leaves the control at its current
        ' value. If no row comes back, the exception reaches the Try in Load, which shows the
        ' error text.
        If IsDBNull(ds.Tables("dtDiaryRecords").Rows(0).Item("diaryRecordDate")) Then
        Else
            dtpDiaryEntryDate.Value = ds.Tables("dtDiaryRecords").Rows(0).Item("diaryRecordDate")
        End If

        If IsDBNull(ds.Tables("dtDiaryRecords").Rows(0).Item("notes")) Then
        Else
            TxtboxNotes.Text = ds.Tables("dtDiaryRecords").Rows(0).Item("notes")
        End If
    End Sub
    Private Function ValidData() As Boolean

        Dim iCount = 0

        ' The loop runs twice, with iCount 0 then 1. The blank-notes error is only raised on the
        ' second pass, so empty or whitespace-only notes return False with the label shown in red.
        While iCount <= 1

            'Mandatory  --------------------------------------------- need a reason 
            If TxtboxNotes.Text.Trim.Length = 0 Then
                If iCount = 1 Then
                    lblMessage.Text = "Notes cannot be blank"
                    TxtboxNotes.Focus()
                    lblNotes.ForeColor = Color.Red
                    lblNotes.Text = "Notes*"
                    Return False
                End If
            Else
                lblNotes.ForeColor = SystemColors.ControlText
                lblNotes.Text = "Notes*"
            End If

            '-------------------------------------------------------------

            iCount = iCount + 1
        End While

        Return True   ' No data errors 
    End Function

    Private Sub SetInitialValues()

        ' Only the short date is kept, so a change to the time of day in the picker is not treated
        ' as an edit.
        m_diaryDate = dtpDiaryEntryDate.Value.ToShortDateString
        m_diaryEntry = TxtboxNotes.Text.Trim

    End Sub
    Private Function CheckForFormChanges()

        If dtpDiaryEntryDate.Value.ToShortDateString = m_diaryDate Then
        Else
            Return True
        End If
        ' Both sides are trimmed, so adding only leading or trailing spaces is not a change.
        If TxtboxNotes.Text.Trim = m_diaryEntry Then
        Else
            Return True
        End If

        Return False
    End Function
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        If CheckForFormChanges() Then
            Dim response As DialogResult = MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If response = DialogResult.Yes Then
                ' Yes goes through the full save, including validation. If the notes are blank the
                ' form stays open with the error shown, just as it does for Cancel.
                BtnSave_Click(sender, e)  'Perform Save action 
            ElseIf response = DialogResult.No Then
                g_message = String.Empty
                Me.Close()
            ElseIf response = DialogResult.Cancel Then
                ' Do nothing 
            End If
        Else
            Me.Close()
        End If

    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        Dim bResult As Boolean = True

        If Not ValidData() Then
            Exit Sub
        End If

        'At this point, the data collected is valid. 
        Dim dbDiaryRecord As New cDiary

        dbDiaryRecord.diaryRecordDate = dtpDiaryEntryDate.Value.Date
        dbDiaryRecord.notes = TxtboxNotes.Text
        ' One record is written per selected animal. In edit mode each pass updates g_recordID
        ' with the current animal ID. The loop stops at the first failed write, and earlier writes
        ' stay in place.
        For i = 0 To g_animalIDs.Count - 1
            dbDiaryRecord.animalID = g_animalIDs(i)
            If g_mode = "addNew" Then
                bResult = DiaryDB.AddNewDiaryRecord(dbDiaryRecord)
            Else
                bResult = DiaryDB.UpdateTheDiaryRecord(dbDiaryRecord, g_recordID)
            End If

            If bResult Then
            Else
                lblMessage.Text = "Error - no updates occurred"
                Exit Sub
            End If
        Next i

        ' A single animal gets a named add or modify message. Several animals always get the
        ' plural "added" text.
        If g_animalIDs.Count = 1 Then
            If g_mode = "addNew" Then
                g_message = g_animalNames(0) & " Diary entry added"
            Else
                g_message = g_animalNames(0) & " Diary entry modified"
            End If
        Else
            g_message = "Diary entries added"
        End If

        navigation.backwardNav()  'Get parent form 
        Me.Close()

    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        lblMessage.Text = String.Empty


        Dim response As DialogResult = MessageBox.Show("Confirm deletion of this diary entry", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If response = DialogResult.OK Then
            ' Deletion uses only g_recordID; g_animalIDs plays no part here.
            DiaryDB.DeleteDiaryRecord(g_recordID)
            g_message = " Entry Deleted"

            navigation.backwardNav()  'Get parent form 
            Me.Close()

            'refresh
            DiaryDB.GetAnAnimalsDiaryRecords(CStr(g_animalID))

        ElseIf response = DialogResult.Cancel Then
            Exit Sub
        End If


    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty

        Try
            ' Opens the user guide page with the system's default handler. Any exception from
            ' Process.Start shows a placeholder message instead.
            System.Diagnostics.Process.Start("https://www.rescue-guide.example/User-Guide-V2/creating_and_managing_diary_entries.htm")

        Catch ex As Exception
            MessageBox.Show("Document not complete yet")
        End Try
    End Sub

End Class
