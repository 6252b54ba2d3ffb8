Namespace Constants
Public Class BlobContainerURLPath
    ''' <summary>
    ''' Holds only the scheme and its colon, with no slashes.
    ''' </summary>
    Public Const BCUP_HTTPS As String = "https:"
    Public Const BCUP_EMPTY As String = ""
    Public Const BCUP_SLASH As String = "/"
End Class
End Namespace
