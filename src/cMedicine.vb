Public Class cMedicine
    '-- rescueID, rescueAcronym, enteredBy, dateEntered: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Public Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    ''' <summary>
    ''' Today.Date stamps midnight of the current day.
    ''' </summary>
    ReadOnly Property dateEntered As Date
        Get
            Return Today.Date
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other classes, enteredBy is a writable property that starts empty instead of
    ''' reading g_userID, so callers must set it.
    ''' </summary>
    Property enteredBy() As String = String.Empty

    Public medicineName As String = String.Empty
    Public usedFor As String = String.Empty
    Public monthlyMed As Boolean = False
    Public formulation As String = String.Empty
    Public notes As String = String.Empty

End Class
