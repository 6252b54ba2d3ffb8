Imports VB = Microsoft.VisualBasic
''' <summary>
''' Holds the details of one backup. The four stamps are read from globals at the moment they are
''' accessed.
''' </summary>
Public Class cBackup
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property
    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    ReadOnly Property dateEntered() As Date
        Get
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    ''' <summary>
    ''' currentDate and currentTime are strings, not Date, so their format is whatever the caller
    ''' writes into them.
    ''' </summary>
    Public currentDate As String = String.Empty
    Public currentTime As String = String.Empty
    Public backupFolderOrDatabase = String.Empty

    Public backupPath As String = String.Empty

    Public backupFileName As String = String.Empty
    Public backupNotes As String = String.Empty

End Class
