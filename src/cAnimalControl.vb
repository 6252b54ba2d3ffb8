''' <summary>
''' Holds one animal control contact: name, street address, phone, email, website and notes. Rescue
''' and user stamps come from globals on each read, and dateEntered returns the clock time whenever
''' it is read.
''' </summary>
Public Class cAnimalControl

    Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym() As String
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


    Public ACName As String = String.Empty
    Public street As String = String.Empty
    Public city As String = String.Empty
    Public state As String = String.Empty
    Public zip As String = String.Empty
    Public phone As String = String.Empty
    Public email As String = String.Empty
    ''' <summary>
    ''' New records start on the mailing list unless a caller sets this to False.
    ''' </summary>
    Public mailList As Boolean = True
    Public website As String = String.Empty
    Public notes As String = String.Empty

End Class
