' Holds a single log type code, kept as the string "100" rather than a number.
Namespace Constants
Public Class LogTypeConstant
    Public Const LOGTYPE_100 As String = "100"
End Class
End Namespace
