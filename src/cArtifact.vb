''' <summary>
''' Holds one artifact record as public fields. Four read-only properties read the current rescue
''' ID, rescue acronym and user ID from globals at each access instead of storing them.
''' </summary>
Public Class cArtifact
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
            ' This is evaluated on every read, so it gives the moment of access, not of creation;
            ' read it once if one fixed timestamp is needed.
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    ''' <summary>
    ''' Date fields start at 1 January 1900 rather than Nothing.
    ''' </summary>
    Public lastModifiedDate As Date = CDate("1900-01-01")
    Public lastModifiedBy As String = String.Empty
    Public artifactType As String = String.Empty
    Public fileName As String = String.Empty
    Public fileExtension As String = String.Empty
    Public artifactDate As Date = CDate("1900-01-01")
    Public personID As Integer = 0
    Public animalID As Integer = 0
    Public eventID As Integer = 0
    Public resqID As Integer = 0
    Public publicityRank As Integer = 0
    Public title As String = String.Empty
    Public notes As String = String.Empty
    Public link As String = String.Empty
    ''' <summary>
    ''' This field and the three byte arrays below start as Nothing, unlike the string fields around
    ''' them.
    ''' </summary>
    Public artifactEntity As String
    Public image500() As Byte
    Public imageThumbnail() As Byte
    Public documents() As Byte
    Public source As String = String.Empty
    Public sequenceNo As Integer = 0

End Class
