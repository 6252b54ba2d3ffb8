' File-dialog filters for three file kinds, plus path segments for stored files. The segments
' follow one pattern, /kind/ then photo/thumbnail, photo/original, doc or video, for the lowercase
' ArtifactType words, so each kind has two photo paths and one each for documents and videos.
Namespace Constants
Public Class FilesUploadContainer
    ''' <summary>
    ''' Each filter is display text, a pipe, then semicolon-separated patterns, as .NET file dialog
    ''' filters expect; only the part after the pipe decides which files are listed.
    ''' </summary>
    Public Const BC_IMAGES_BMP_JPG_JPEG_GIF_PNG_PSD As String =
        "Images (*.BMP;*.JPG;*.JPEG;*.GIF;*PNG;*.PSD)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.psd"

    Public Const BC_DOCUMENTS_PDF_DOC_DOCX_XLS_XLSX_PPT As String =
        "Docs (*.PDF;*.DOC;*.DOCX;*.XLS;*.XLSX;*.PPT)|*.pdf;*.doc;*.docx;*.xls;*.xlsx;*.ppt"

    Public Const BC_VIDEOS_MP4_WMV_FLV_MPG_MPEG_M2V_MKV_AVI_MOV As String =
        "Videos (*.MP4;*.WMV;*.FLV;*.MPG;*.MPEG;*.M2V;*.MKV;*.AVI;*.MOV)|*.mp4;*.wmv;*.flv;*.mpg;*.mpeg;*.m2v;*.mkv;*.avi;*.mov"

    ''' <summary>
    ''' A one-character suffix; changing it changes every name built with it.
    ''' </summary>
    Public Const BC_RESCUE_CONTAINER_ENDING_WITH_S As String = "s"
    ''' <summary>
    ''' Each path starts and ends with a slash, so it fits between a prefix and a file name:
    ''' "/animal/doc/" &amp; "a.pdf" gives "/animal/doc/a.pdf".
    ''' </summary>
    Public Const BC_ANIMAL_CONTAINER_PATH_ANIMAL_PHOTO_THUMBNAIL As String = "/animal/photo/thumbnail/"
    Public Const BC_ANIMAL_CONTAINER_PATH_ANIMAL_PHOTO_ORIGINAL As String = "/animal/photo/original/"
    Public Const BC_ANIMAL_CONTAINER_PATH_ANIMAL_DOC As String = "/animal/doc/"
    Public Const BC_ANIMAL_CONTAINER_PATH_ANIMAL_VIDEO As String = "/animal/video/"
    Public Const BC_PERSON_CONTAINER_PATH_PERSON_PHOTO_THUMBNAIL As String = "/person/photo/thumbnail/"
    Public Const BC_PERSON_CONTAINER_PATH_PERSON_PHOTO_ORIGINAL As String = "/person/photo/original/"
    Public Const BC_PERSON_CONTAINER_PATH_PERSON_DOC As String = "/person/doc/"
    Public Const BC_PERSON_CONTAINER_PATH_PERSON_VIDEO As String = "/person/video/"
    Public Const BC_EVENT_CONTAINER_PATH_EVENT_PHOTO_THUMBNAIL As String = "/event/photo/thumbnail/"
    Public Const BC_EVENT_CONTAINER_PATH_EVENT_PHOTO_ORIGINAL As String = "/event/photo/original/"
    Public Const BC_EVENT_CONTAINER_PATH_EVENT_DOC As String = "/event/doc/"
    Public Const BC_EVENT_CONTAINER_PATH_EVENT_VIDEO As String = "/event/video/"
    Public Const BC_RESCUE_CONTAINER_PATH_RESCUE_PHOTO_THUMBNAIL As String = "/rescue/photo/thumbnail/"
    Public Const BC_RESCUE_CONTAINER_PATH_RESCUE_PHOTO_ORIGINAL As String = "/rescue/photo/original/"
    Public Const BC_RESCUE_CONTAINER_PATH_RESCUE_DOC As String = "/rescue/doc/"
    Public Const BC_RESCUE_CONTAINER_PATH_RESCUE_VIDEO As String = "/rescue/video/"
End Class
End Namespace
