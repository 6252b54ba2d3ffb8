' Lists saved backup records from backupsDB in a grid and lets the user add, edit, delete or
' restore the selected one. The chosen record is handed to other forms through globals:
' g_recordID, g_mostRecentBackup, g_mode, g_requestingForm and g_navChoice are set before
' forwardNav or backwardNav runs. Grid row 0 is treated as the most recent backup, which adds
' extra warnings to delete and restore. Delete removes the backup folder before the database
' reference. Restore replaces a fixed project folder with a copy of the selected backup folder.
Imports System.IO

Public Class Frm1Backups
    ''' <summary>
    ''' Filled on load and bound to the grid; BtnRestore_Click later reassigns it with the
    ''' single-record lookup.
    ''' </summary>
    Dim dsBackups As New DataSet
    Dim dsBackup As New DataSet
    Dim m_yourLastBackupPath As String = String.Empty
    Dim m_backUpDestination As String = String.Empty
    Dim m_requestingForm As String = String.Empty
    Dim s_backupPath As String = String.Empty
    Dim s_backupFileName As String = String.Empty
    ''' <summary>
    ''' Sets up the form, then loads the grid. The restore button is shown only when g_userID equals
    ''' "testuser". Any failure is logged with its stack trace, and the user sees a generic message.
    ''' </summary>
    Private Sub Frm1Backups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Manage Backups"
            SetFormCommonCode()
            getPreviousBackups()

            If globals.g_userID = "testuser" Then
                BtnRestore.Visible = True
            Else
                BtnRestore.Visible = False
            End If

            BtnDelete.Enabled = True

            BtnEdit.Enabled = True

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Backups.Frm1Backups_Load: " + ex.Message + " : " + ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    ''' <summary>
    ''' Takes the requesting form and any pending g_message from globals, so a message left by the
    ''' previous form appears in lblMessage.
    ''' </summary>
    Private Sub SetFormCommonCode()
        globals.g_formWidth = Me.Width
        m_requestingForm = globals.g_requestingForm
        lblMessage.Text = globals.g_message
        BtnClose.Select()

        Dim icon As New System.Drawing.Icon(My.Resources.myIcon)
        Me.Icon = icon
        ' Drops the first four characters of the form name, so "Frm1Backups" gives "Backups" in
        ' the window caption.
        Dim x1 As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + x1

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub
    ''' <summary>
    ''' getBackupData may return Nothing. The grid is bound only when the table has rows, so an
    ''' empty result leaves the grid unbound and Fillgrid never runs.
    ''' </summary>
    Private Sub getPreviousBackups()
        dsBackups = backupsDB.getBackupData("dtBackups")
        If dsBackups IsNot Nothing Then
            If dsBackups.Tables("dtBackups").Rows.Count > 0 Then
                Fillgrid()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every column is looked up by name, so the table must contain each one. A missing column
    ''' throws, is caught here, and only a generic message is shown.
    ''' </summary>
    Private Sub Fillgrid()
        Try
            dgvBackups.ColumnHeadersDefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
            With Me.dgvBackups
                ' BtnDelete_Click reads cell 0 (ID) by position and backupPath and backupFileName
                ' by column name.
                .DataSource = dsBackups.Tables("dtBackups")
            End With
            With dgvBackups.Columns.Item("ID")
                .Width = .MinimumWidth
                .Visible = False
            End With
            With dgvBackups.Columns.Item("rescueID")
                .Width = 60
                .Visible = False
            End With
            With dgvBackups.Columns.Item("rescueAcronym")
                .Width = 60
                .Visible = False
            End With
            With dgvBackups.Columns.Item("dateEntered")
                .Width = 100
                .HeaderText = "Date"
            End With
            With dgvBackups.Columns.Item("enteredBy")
                .Width = 80
                .HeaderText = "User"
            End With
            With dgvBackups.Columns.Item("backupPath")
                .Width = 120
                .HeaderText = "Path"
            End With
            With dgvBackups.Columns.Item("backupFileName")
                .Width = 120
                .HeaderText = "File Name"
            End With
            With dgvBackups.Columns.Item("backupFolderOrDatabase")
                .Width = 80
                .HeaderText = "Type"
            End With
            With dgvBackups.Columns.Item("notes")
                .Width = 100
                .HeaderText = "Notes"
            End With

        Catch ex As Exception
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub
    ''' <summary>
    ''' Returns False and sets a prompt when no destination has been chosen, otherwise True.
    ''' </summary>
    Private Function ValidData()
        If m_backUpDestination = String.Empty Then
            lblMessage.Text = "Please select a destination for the backup"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Clears the shared message before closing, so the next form does not show a stale one.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        setMessages()
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub
    ''' <summary>
    ''' getRecordByBackupID must run first: it sets g_recordID and g_mostRecentBackup.
    ''' getSingleBackupInfo is then called with no ID argument.
    ''' </summary>
    Private Sub BtnRestore_Click(sender As Object, e As EventArgs) Handles BtnRestore.Click
        If getRecordByBackupID() Then
            Dim s_projectBackupPath As String = "C:\ZALRINIX-Backup"
            Dim d_backupFolderPath As New DirectoryInfo(s_projectBackupPath)
            dsBackups = backupsDB.getSingleBackupInfo("dtBackups")
            Dim rs_backupPath As String
            Dim rs_backupFileName As String
            Dim result As DialogResult
            If dsBackups IsNot Nothing Then
                If dsBackups.Tables("dtBackups").Rows.Count > 0 Then
                    ' IIf evaluates both branches. DBNull becomes an empty string before CStr, so
                    ' a null path or name cannot throw here.
                    rs_backupPath = CStr(IIf(Not IsDBNull(dsBackups.Tables("dtBackups").Rows(0).Item("backupPath")), dsBackups.Tables("dtBackups").Rows(0).Item("backupPath"), String.Empty))
                    rs_backupFileName = CStr(IIf(Not IsDBNull(dsBackups.Tables("dtBackups").Rows(0).Item("backupFileName")), dsBackups.Tables("dtBackups").Rows(0).Item("backupFileName"), String.Empty))
                    ' The parts are joined with no separator added, so backupPath must end with
                    ' one. For example, "D:\Bk\" + "set1" gives "D:\Bk\set1".
                    Dim rs_fullbackupPath As String = rs_backupPath + rs_backupFileName
                    If g_mostRecentBackup Then
                        result = MessageBox.Show("This is most recent backup," + vbCrLf +
                                 " Restore the database folder " + rs_fullbackupPath +
                                 " To " + s_projectBackupPath + " folder?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        result = MessageBox.Show("This is not your most recent backup," + vbCrLf +
                                 " Restore the database folder " + rs_fullbackupPath +
                                 " To " + s_projectBackupPath + " folder?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    ' The dialog offers only Yes and No. No leaves the form open with nothing
                    ' changed.
                    Select Case result
                        Case DialogResult.Yes
                            Try
                                ' The existing project folder is removed recursively first.
                                ' CopyDirectory without overwrite throws when a destination file
                                ' already exists, and this also keeps stale files out of the
                                ' restored folder.
                                If d_backupFolderPath.Exists Then
                                    System.IO.Directory.Delete(s_projectBackupPath, True)
                                End If
                                My.Computer.FileSystem.CopyDirectory(rs_fullbackupPath, s_projectBackupPath)
                                ' The message is set before backwardNav, so the form being
                                ' returned to can display it.
                                g_message = "Restore Completed to " + s_projectBackupPath + " Folder."
                                backwardNav()
                                Me.Close()

                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Case DialogResult.No
                            Return
                    End Select
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Records this form as the requester, so the add form can navigate back here.
    ''' </summary>
    Private Sub BtnAddNew_Click(sender As Object, e As EventArgs) Handles BtnAddNew.Click
        setMessages()
        globals.g_mode = "addNew"
        globals.g_requestingForm = Me.Name
        globals.g_navChoice = "Frm1Backup"
        forwardNav(globals.g_navChoice)
    End Sub

    ''' <summary>
    ''' A double-click takes the same path as the Edit button, including its selection check.
    ''' </summary>
    Private Sub dgvbackups_DoubleClick(sender As Object, e As EventArgs) Handles dgvBackups.DoubleClick
        BtnEdit_Click(sender, e)
    End Sub

    Private Sub setMessages()
        lblMessage.Text = String.Empty
        g_message = String.Empty
    End Sub

    ''' <summary>
    ''' Scans from the top and uses the first selected row only. For example, if the third row is
    ''' selected, i = 2, g_mostRecentBackup is False and g_recordID comes from cell (0, 2). Returns
    ''' True whenever any row is selected.
    ''' </summary>
    Private Function getRecordByBackupID() As Boolean
        If dgvBackups.SelectedRows.Count = 0 Then
            lblMessage.Text = "Please select a backup"
            Return False
        Else
            Dim i As Integer = 0
            For i = 0 To dgvBackups.Rows.Count - 1
                If dgvBackups.Rows(i).Selected = True Then
                    'if 1st row confirm if this is the most recent backup
                    If i = 0 Then
                        g_mostRecentBackup = True
                    Else
                        g_mostRecentBackup = False
                    End If
                    g_recordID = CType(dgvBackups.Item(0, i).Value, Long)
                    Exit For
                End If
            Next i
        End If
        Return True
    End Function
    ''' <summary>
    ''' Opens the detail form in edit mode only when a row is selected. Otherwise
    ''' getRecordByBackupID has already shown a prompt.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        setMessages()
        If getRecordByBackupID() Then
            g_mode = "edit"
            g_requestingForm = Me.Name
            g_navChoice = "Frm1BackupDetail"
            forwardNav(g_navChoice)
        End If

    End Sub

    ''' <summary>
    ''' Works on the first selected row only; the Exit For at the end of the matched branch stops
    ''' the loop. Selected rows are compared by index, so row 0 gets the most-recent warning.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        setMessages()
        'get selected row
        Dim i As Integer = 0
        Dim result As DialogResult
        For i = 0 To dgvBackups.Rows.Count - 1
            If dgvBackups.Rows(i).Selected = True Then
                'if 1st row confirm if this is the most recent backup
                If i = 0 Then
                    result = MessageBox.Show("This is your most recent backup." + vbCrLf +
                                 "We advise against deleting it." + vbCrLf +
                                 "Click 'OK' to continue with Deletion", "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Select Case result
                        Case DialogResult.OK
                            ' do nothing continue after this case statement
                        Case DialogResult.Cancel
                            Return
                    End Select
                End If
                ' Both cell values are Objects joined with +, then converted to String. This gives
                ' the same folder path that restore builds.
                Dim s_backupFilePath As String = CStr(dgvBackups.Item("backupPath", i).Value + dgvBackups.Item("backupFileName", i).Value)
                g_recordID = CType(dgvBackups.Item(0, i).Value, Long)
                ' The folder is checked first, so the user can either delete it for real or only
                ' drop a record whose folder is already gone.
                If Directory.Exists(s_backupFilePath) Then
                    result = MessageBox.Show("Confirm Deletion of " + s_backupFilePath, "Are you sure?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If result = DialogResult.OK Then
                        Try
                            ' Sends the folder to the Recycle Bin with the shell's own dialogs.
                            ' ThrowException makes a user cancel in those dialogs raise an
                            ' exception. That exception is caught below, just like a real failure.
                            My.Computer.FileSystem.DeleteDirectory(s_backupFilePath, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)

                        Catch ex As Exception
                            ' Leaving the loop here also skips deleteBackup, so the database
                            ' record stays whenever the folder was not removed.
                            MessageBox.Show("Backup not found, possibly the drive is offline" + vbCrLf +
                                            "or the file has been renamed, moved, or deleted")
                            Exit For
                        End Try
                        ' Runs only after the folder delete succeeded. On success the message goes
                        ' back with backwardNav; on failure it is shown here.
                        Dim y As Boolean = backupsDB.deleteBackup()
                        If y = True Then
                            g_message = "Backup Deleted"
                            backwardNav()
                            Me.Close()
                        Else
                            g_message = "Error - Reference to Backup Not Deleted"
                            lblMessage.Text = g_message
                        End If
                    ElseIf result = DialogResult.Cancel Then
                        Return
                    End If
                Else
                    ' Yes removes only the database record. No and Cancel both leave everything
                    ' unchanged.
                    result = MessageBox.Show("This backup has been manually deleted or moved." + vbCrLf +
                                             "Do you want to delete this reference to it?", "", MessageBoxButtons.YesNoCancel)
                    Select Case result
                        Case DialogResult.Yes
                            g_message = "Reference to backup deleted"
                            ' The earlier "Reference to backup deleted" text is replaced by either
                            ' the success or the error message set just below.
                            Dim y As Boolean = backupsDB.deleteBackup()
                            If y = True Then
                                g_message = "Backup Deleted"
                                backwardNav()
                                Me.Close()
                            Else
                                g_message = "Error - Reference to Backup Not Deleted"
                            End If
                        Case DialogResult.No
                            Return
                        Case DialogResult.Cancel
                            Return
                    End Select
                End If
                ' Ensures that at most one selected row is processed per click.
                Exit For
            End If
        Next i
    End Sub

End Class
