' Lists the three text values for how an animal was acquired.
Namespace Constants
Public Class AnimalHowAcquired
    Public Const AHA_BORN_AT_RESCUE As String = "Born at Rescue"
    Public Const AHA_OTHER_RESCUE As String = "Other Rescue"
    Public Const AHA_PUBLIC As String = "Public"
End Class
End Namespace
