''' <summary>
''' Makes a backup: copies the database of this login (C:\TYRDB\ &amp; g_DatabaseName) into a new
''' folder backupPath &amp; backupFileName under the chosen destination and records it with
''' backupsDB.insertBackup, the way Frm1Backups reads it back for delete and restore. Opened
''' from Frm1Backups (g_mode "addNew"); returns there with g_message.
''' </summary>
Public Class Frm1Backup
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Joined to g_DatabaseName by plain concatenation, so it must keep its trailing backslash.
    ''' </summary>
    Private Const DatabaseFolder As String = "C:\TYRDB\"

    Private Sub Frm1Backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Make a Backup"

            SetFormCommonCode()

            lblDatabaseValue.Text = DatabaseFolder & g_DatabaseName

            TxtboxBackupPath.Select()
            Me.AcceptButton = BtnSave

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Backup.Frm1Backup_Load: " & ex.Message & " : " & ex.StackTrace)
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

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, BtnSave)
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        ' The Using block disposes the dialog. Cancel leaves the typed path unchanged.
        Using dialog As New FolderBrowserDialog
            If dialog.ShowDialog() = DialogResult.OK Then
                TxtboxBackupPath.Text = dialog.SelectedPath
            End If
        End Using
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        lblMessage.Text = String.Empty

        If TxtboxBackupPath.Text.Trim = String.Empty Then
            lblMessage.Text = "Please select a destination for the backup"
            Exit Sub
        End If

        Dim backup As New cBackup
        backup.backupFolderOrDatabase = "Folder"
        ' Frm1Backups joins backupPath and backupFileName by plain concatenation.
        backup.backupPath = TxtboxBackupPath.Text.Trim
        ' For example, D:\Backups becomes D:\Backups\ and D:\Backups\ stays as it is, so the
        ' concatenation below always gets a separator.
        If Not backup.backupPath.EndsWith("\") AndAlso Not backup.backupPath.EndsWith("/") Then
            backup.backupPath &= "\"
        End If
        ' The folder name is this prefix plus the time to the second. Two saves in the same second
        ' get the same name.
        backup.backupFileName = "ZALRINIX_" & Date.Now.ToString("yyyyMMdd_HHmmss")
        backup.backupNotes = TxtboxNotes.Text.Trim

        Dim backupFolder As String = backup.backupPath & backup.backupFileName
        Try
            ' CreateDirectory also makes any missing parent folders and does nothing if the folder
            ' exists. File.Copy without overwrite then throws on a repeat name, and the catch
            ' below reports that.
            Directory.CreateDirectory(backupFolder)
            File.Copy(DatabaseFolder & g_DatabaseName, Path.Combine(backupFolder, g_DatabaseName))
        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1Backup.BtnSave_Click: " & ex.Message & " : " & ex.StackTrace)
            lblMessage.Text = "Backup not made: " & ex.Message
            Exit Sub
        End Try

        ' The record is written only after the copy succeeds, so a failed copy leaves no record. A
        ' failed insert leaves the copied folder in place, and the message says so.
        If Not backupsDB.insertBackup(backup) Then
            lblMessage.Text = "Error - Backup made but not recorded"
            Exit Sub
        End If

        g_message = "Backup Completed to " & backupFolder
        navigation.backwardNav()
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Closing without saving clears g_message, so no old message is carried to the next form
        ' shown.
        g_message = String.Empty
        Me.Close()
    End Sub

End Class
