''' <summary>
''' One backup record (g_recordID) from Frm1Backups: shows where and when it was made and lets
''' its notes be changed (backupsDB.UpdateBackup). Returns to Frm1Backups with g_message.
''' </summary>
Public Class Frm1BackupDetail
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The trimmed notes as loaded. BtnClose_Click compares the box against this to decide whether
    ''' to ask about saving.
    ''' </summary>
    Private m_initialNotes As String = String.Empty

    Private Sub Frm1BackupDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Backup"

            SetFormCommonCode()

            GetInfo()

            ' Taken after GetInfo, so it holds the loaded notes. If no record was found it is
            ' empty.
            m_initialNotes = TxtboxNotes.Text.Trim
            TxtboxNotes.Select()
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1BackupDetail.Frm1BackupDetail_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width

        m_requestingForm = g_requestingForm

        lblMessage.Text = g_message

        g_inputForms.Add(Me.Name)

        Me.Icon = New Icon(myIcon)

        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)
    End Sub

    Private Sub GetInfo()
        Dim ds As DataSet = backupsDB.getSingleBackupInfo("dtBackup")
        ' With no record, Save is disabled, so the form can only be closed.
        If ds Is Nothing OrElse ds.Tables("dtBackup").Rows.Count = 0 Then
            lblMessage.Text = "Backup not found"
            BtnSave.Enabled = False
            Exit Sub
        End If

        Dim row As DataRow = ds.Tables("dtBackup").Rows(0)
        ' ToString turns DBNull into an empty string, so null columns show blank instead of
        ' throwing.
        lblDateValue.Text = row("dateEntered").ToString
        lblUserValue.Text = row("enteredBy").ToString
        ' Path and name are joined as Frm1Backup built them, with the path already ending in a
        ' separator.
        lblFolderValue.Text = row("backupPath").ToString & row("backupFileName").ToString
        lblTypeValue.Text = row("backupFolderOrDatabase").ToString
        TxtboxNotes.Text = row("notes").ToString
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        Dim backup As New cBackup
        backup.backupNotes = TxtboxNotes.Text.Trim

        ' Both outcomes return to the list. Only g_message differs.
        If backupsDB.UpdateBackup(backup) Then
            g_message = "Backup modified"
        Else
            g_message = "Error"
        End If

        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Changes are found by comparing trimmed text, so added or removed outer spaces alone do
        ' not count as a change.
        If TxtboxNotes.Text.Trim <> m_initialNotes Then
            Select Case MessageBox.Show("Do you want to save your changes?", "Are you sure?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' Yes saves, and the save itself navigates back and closes. No discards the
                    ' change and clears g_message. Cancel leaves the form open.
                    BtnSave_Click(sender, e)
                Case DialogResult.No
                    g_message = String.Empty
                    Me.Close()
                Case DialogResult.Cancel
            End Select
        Else
            Me.Close()
        End If
    End Sub

End Class
