''' <summary>
''' Keeps the animal screen's values in Shared fields, so the whole process has a single copy. Every
''' value outlives any one form and stays until some code overwrites it, which means values from one
''' entry carry into the next unless they are reset.
''' </summary>
Public Class cAnimalScreenVariables

    ''' <summary>
    ''' active is typed Object rather than Boolean and starts as a boxed False, so any value can be
    ''' stored in it and reads are not checked as Boolean.
    ''' </summary>
    Public Shared active As Object = False
    ''' <summary>
    ''' latitude, longitude, problem and animalPic have no initializer, so they start as Nothing,
    ''' unlike the string fields set to String.Empty.
    ''' </summary>
    Public Shared latitude As String
    Public Shared longitude As String
    Public Shared noOfAnimals As Integer = 0
    Public Shared animal As String = String.Empty
    Public Shared breed As String = String.Empty
    Public Shared noOfMales As Integer = 0
    Public Shared noOfFemales As Integer = 0
    Public Shared noOfUnknown As Integer = 0
    Public Shared name As String = String.Empty
    Public Shared otherIDNo As String = String.Empty
    Public Shared color As String = String.Empty
    Public Shared years As Integer = 0
    Public Shared months As Integer = 0
    Public Shared days As Integer = 0
    Public Shared actualBirthDate As Boolean = False
    ''' <summary>
    ''' Dates start at 1900-01-01, converted from the string when the type is first used.
    ''' </summary>
    Public Shared birthDate As Date = "1900-01-01"
    Public Shared spayedOrNeutered As Boolean = False
    Public Shared dateOfIntake As Date = "1900-01-01"
    Public Shared howAcquired As String = String.Empty
    Public Shared personID As Integer = 0
    Public Shared rescueName As String = String.Empty
    Public Shared otherRescueIDNo As String = String.Empty
    Public Shared fee As String = String.Empty
    Public Shared amount As String = String.Empty
    Public Shared notes As String = String.Empty
    Public Shared location As String = String.Empty
    Public Shared flag As Boolean = False
    Public Shared flagReason As String = String.Empty
    Public Shared description As String = String.Empty
    Public Shared whereFound As String = String.Empty
    Public Shared strandDate As Date = "1900-01-01"
    ''' <summary>
    ''' The Image fields hold object references, and this class never disposes them, so the code
    ''' that replaces an image controls when the old one is released.
    ''' </summary>
    Public Shared picboxPhoto As System.Drawing.Image = Nothing
    Public Shared fileExtension As String = String.Empty
    Public Shared litter As Boolean = False
    Public Shared litterName As String = String.Empty
    Public Shared gender As String = String.Empty
    Public Shared problem As String
    Public Shared animalPic As System.Drawing.Image

End Class
