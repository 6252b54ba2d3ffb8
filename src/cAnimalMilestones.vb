''' <summary>
''' Carries the values of one animal milestone entry as public fields, with defaults of empty
''' strings, zero and a 1900-01-01 date converted from string text. The rescue ID, rescue acronym
''' and entering user are not stored but read from globals on each access, rescueID being shared
''' across instances. dateEntered returns Date.Now on every read, so two reads can differ.
''' lastMilestone and lastMilestoneDate are plain fields, the date nullable so an absent value stays
''' Nothing.
''' </summary>
Public Class cAnimalMilestones
    Public animalID As Integer = 0
    Public personID As Integer = 0
    Public animal As String = String.Empty
    Public animalName As String = String.Empty
    Public howAcquired As String = String.Empty
    Public otherRescue As String = String.Empty
    Public otherRescueIDNo As String = String.Empty
    Public milestoneType As String = String.Empty
    Public milestoneDate As Date = "1900-01-01"
    Public actualBirthDate As Boolean = False
    Public amount As Decimal = 0
    Public notes As String = String.Empty
    Public fee As Decimal = 0
    Public whereFound As String = String.Empty
    Public latitude As Double = 0
    Public longitude As Double = 0
    Public strandDate As Date = "1900-01-01"
    Public problem As String = String.Empty

    Public Shared ReadOnly Property rescueID As Int64
        Get
            Return g_rescueID
        End Get
    End Property

    Public ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    Public ReadOnly Property dateEntered As Date
        Get
            Return Date.Now
        End Get
    End Property

    Public ReadOnly Property enteredBy As String
        Get
            Return g_userID
        End Get
    End Property


    'not from this screen. Get from Animal_table
    Public lastMilestone As String
    Public lastMilestoneDate As Date?

End Class
