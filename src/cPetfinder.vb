' Holds one animal's listing values, almost all as public string fields, with several defaults set
' here: passFail "E", Status "A" and internal 0. It also exposes rescue, entry date and user
' values that are read from globals on each access rather than stored in the object.
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ZALRINIX.One.globals
Imports ZALRINIX.One.frmMain
Imports ZALRINIX.One.animalsDB
Imports ZALRINIX.One.specForm

Public Class cPetfinder

    Public ID As Integer = 0
    Public passFail As String = "E"
    Public internal As Integer = 0
    Public AnimalName As String = String.Empty
    Public PrimaryBreed As String = String.Empty
    Public SecondaryBreed As String = String.Empty
    Public Sex As String = String.Empty
    Public Size As String = String.Empty
    Public Age As String = String.Empty
    Public Desc As String = String.Empty
    Public Type As String = String.Empty
    Public Status As String = "A"                   ' Valid values are A or H
    Public Shots As String = String.Empty
    Public Altered As String = String.Empty
    Public NoDogs As String = String.Empty
    Public NoCats As String = String.Empty
    Public NoKids As String = String.Empty
    Public HouseTrained As String = String.Empty
    Public Declawed As String = String.Empty
    Public specialNeeds As String = String.Empty
    Public Mix As String = String.Empty
    ''' <summary>
    ''' Six photo slots are held as strings, each empty until filled.
    ''' </summary>
    Public photo1 As String = String.Empty
    Public photo2 As String = String.Empty
    Public photo3 As String = String.Empty
    Public photo4 As String = String.Empty
    Public photo5 As String = String.Empty
    Public photo6 As String = String.Empty
    ''' <summary>
    ''' The dates are held as strings, so no parsing or checking happens here; the caller supplies
    ''' any format.
    ''' </summary>
    Public arrival_date As String = String.Empty
    Public birth_date As String = String.Empty
    Public primaryColor As String = String.Empty
    Public secondaryColor As String = String.Empty
    Public tertiaryColor As String = String.Empty
    Public coat_length As String = String.Empty
    Public adoption_fee As String = String.Empty
    Public display_adoption_fee As String = String.Empty
    Public adoption_fee_waived As String = String.Empty
    Public special_needs_notes As String = String.Empty
    Public no_other As String = String.Empty
    Public no_other_note As String = String.Empty
    Public tags As String = String.Empty

    ''' <summary>
    ''' An instance property here, so an object is needed to read it, though the value still comes
    ''' from g_rescueID on each read.
    ''' </summary>
    Public ReadOnly Property rescueID() As Long
        Get
            rescueID = g_rescueID
        End Get
    End Property

    ''' <summary>Returns the acronym of the current rescue.</summary>
    Public ReadOnly Property rescueAcronym() As String
        Get
            rescueAcronym = g_rescueAcronym
        End Get
    End Property

    ''' <summary>
    ''' Today.Date drops the time of day, so every read on the same day returns that day at
    ''' midnight.
    ''' </summary>
    Public ReadOnly Property dateEntered() As Date
        Get
            dateEntered = Today.Date
        End Get
    End Property

    Public ReadOnly Property enteredBy() As String
        Get
            enteredBy = g_userID
        End Get
    End Property

End Class
