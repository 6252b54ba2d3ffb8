' Defines three pairs of maximum image width and height: 150 by 130, 500 by 480 for a larger
' photo, and 100 by 50.
Namespace Constants
Public Class ImageSetting
    Public Const IS_MAXWIDTH As Integer = 150
    Public Const IS_MAXHEIGHT As Integer = 130

    Public Const IS_LARGER_PHOTO_MAXWIDTH As Integer = 500
    Public Const IS_LARGER_PHOTO_MAXHeight As Integer = 480

    Public Const IS_MAXWIDTH_HUNDRED As Integer = 100
    Public Const IS_MAXHEIGHT_FIFTY As Integer = 50
End Class
End Namespace
