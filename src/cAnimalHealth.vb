''' <summary>
''' Holds one health entry for an animal, covering weight, vaccine details with manufacturer, serial
''' number and expiry, SOAP notes, clinic, veterinarian and microchip, and a reminder flag with its
''' linked record ID. Stamps come from globals on every read, and dateEntered returns the current
''' time at each access, so two reads of one object can differ.
''' </summary>
Public Class cAnimalHealth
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

    ''' <summary>
    ''' sortOrder is a Short, so it holds values from -32768 to 32767.
    ''' </summary>
    Public sortOrder As Short = 0
    Public SOAPRecordID As Integer = 0
    Public animalID As Integer = 0
    Public animalName As String = String.Empty
    Public type As String = String.Empty
    Public weight As Double = 0
    Public vaccine As String = String.Empty
    Public lstboxText As String = String.Empty
    Public kind As String = String.Empty
    Public reminder As Boolean = False
    Public recordIDForReminder As Integer = 0
    Public status As String = String.Empty
    ''' <summary>
    ''' Each Date field starts at 1900-01-01, converted from this string when the object is built.
    ''' It keeps that value until a caller assigns a real date, so code reading these fields sees
    ''' 1900-01-01 for any date never set.
    ''' </summary>
    Public actionDate As Date = "1900-01-01"
    Public dueDate As Date = "1900-01-01"
    Public subjective As String = String.Empty
    Public objective As String = String.Empty
    Public assessment As String = String.Empty
    Public soapPlan As String = String.Empty
    Public vaccineManufacturer As String = String.Empty
    Public vaccineSerialNumber As String = String.Empty
    Public vaccineExpirationDate As Date = "1900-01-01"
    Public tagNumber As String = String.Empty
    Public administeredLocation As String = String.Empty
    Public administeredDepth As String = String.Empty
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty
    Public administeredBy As String = String.Empty
    Public results As String = String.Empty
    Public microchipNumber As String = String.Empty
    Public notes As String = String.Empty

End Class
