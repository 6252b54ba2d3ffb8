' Four string constants naming file kinds; FilesUploadContainer has dialog filters for photos,
' documents and videos, but none for Textual.
Namespace Constants
Public Class ArtifactTypeFile
    Public Const ATF_PHOTO As String = "Photo"
    Public Const ATF_DOCUMENT As String = "Document"
    Public Const ATF_VIDEO As String = "Video"
    Public Const ATF_TEXTUAL As String = "Textual"

End Class
End Namespace
