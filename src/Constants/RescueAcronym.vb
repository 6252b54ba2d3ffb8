' Lists fourteen short upper-case codes as string constants, each value identical to the part of
' its name after RA_, so a code string can be compared directly against these members. That
' comparison is case-sensitive by default.
Namespace Constants
Public Class RescueAcronym
    Public Const RA_BELSAREX As String = "BELSAREX"
    Public Const RA_SYRIRIA As String = "SYRIRIA"
    Public Const RA_VALSAREL As String = "VALSAREL"
    Public Const RA_QUASADEX As String = "QUASADEX"
    Public Const RA_AAA As String = "AAA"
    Public Const RA_RACE As String = "RACE"
    Public Const RA_TORTATIA As String = "TORTATIA"
    Public Const RA_DEMO As String = "DEMO"
    Public Const RA_PA As String = "PA"
    Public Const RA_SOAR As String = "SOAR"
    Public Const RA_MELTENOR As String = "MELTENOR"
    Public Const RA_SELDAREX As String = "SELDAREX"
    Public Const RA_VALTANOR As String = "VALTANOR"
    Public Const RA_ROAR As String = "ROAR"
End Class
End Namespace
