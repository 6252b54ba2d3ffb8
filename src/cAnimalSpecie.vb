''' <summary>
''' Pairs an animal type with a species name, plus rescue and user stamps read from globals, with
''' dateEntered taken from the clock at each read. Because the class is Friend, only code in the
''' same assembly can use it.
''' </summary>
Friend Class cAnimalSpecie

    ReadOnly Property rescueID() As Long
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

    Public animalType As String = String.Empty
    Public specie As String = String.Empty

End Class
