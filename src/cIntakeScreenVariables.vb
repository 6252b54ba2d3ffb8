Public Class cIntakeScreenVariables
    Public Shared active As Boolean = False
    ''' <summary>
    ''' latitude, longitude and problem have no initializer, so they start as Nothing rather than
    ''' empty text.
    ''' </summary>
    Public Shared latitude As String
    Public Shared longitude As String
    ''' <summary>
    ''' Intake and strand dates start at 1900-01-01 until set.
    ''' </summary>
    Public Shared dateOfIntake As Date = CDate("1900-01-01")
    Public Shared howAcquired As String = String.Empty
    Public Shared whereFound As String = String.Empty
    Public Shared PCO As Integer = 1                        ' index to radio button list, 1 relates to city PCO
    Public Shared strandDate As Date = CDate("1900-01-01")
    Public Shared problem As String
    Public Shared rescueName As String = String.Empty       ' Not sure why allow to have a value, but database stores it
    Public Shared otherRescueIDNo As String = String.Empty
    Public Shared fee As String = String.Empty              ' This will store currency as a string  
    Public Shared amount As String = String.Empty           ' This will store currency as a string
    Public Shared notes As String = String.Empty

End Class
