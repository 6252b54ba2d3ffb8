' Holds one person's editable contact fields and exposes rescue, user and entry values read live
' from globals. The shared getPersonalInfo needs no instance: it reads the person whose ID is in
' g_peopleIDs(0), so that slot must be set before the call. It writes its results only into shared
' globals: a multi-line block of name, address and phone text in g_pcoIdentification, and any
' stored photo in g_pcoPhoto. It also leaves g_artifactEntity set to "Person".
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports ZALRINIX.One.globals
Imports ZALRINIX.One.frmMain
Imports ZALRINIX.One.peopleDB
Imports ZALRINIX.One.animalsDB

Public Class cPeople

    Public Property ID As Integer
    ''' <summary>
    ''' Shared, so it is read without an instance; each read returns the current g_rescueID rather
    ''' than a value captured when the object was made.
    ''' </summary>
    Public Shared ReadOnly Property rescueID() As Long
        Get
            rescueID = g_rescueID
        End Get
    End Property

    Public ReadOnly Property rescueAcronym() As String
        Get
            rescueAcronym = g_rescueAcronym
        End Get
    End Property

    ''' <summary>
    ''' Evaluated on every read, so it includes the time of day and changes between reads.
    ''' </summary>
    Public ReadOnly Property dateEntered() As Date
        Get
            dateEntered = Date.Now
        End Get
    End Property

    Public ReadOnly Property enteredBy() As String
        Get
            enteredBy = g_userID
        End Get
    End Property

    ''' <summary>
    ''' Every instance reports itself as a non-system record; there is no way to set this to True.
    ''' </summary>
    Public ReadOnly Property systemRecord() As Boolean
        Get
            systemRecord = False                         ' Not a system record
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other strings, firstName has no initializer and stays Nothing until assigned.
    ''' </summary>
    Public Property firstName As String
    Public Property lastName As String = String.Empty
    Public Property MI As String = String.Empty
    Public Property street As String = String.Empty
    Public Property street2 As String = String.Empty
    Public Property city As String = String.Empty
    Public Property state As String = String.Empty
    Public Property zip As String = String.Empty
    Public Property phone As String = String.Empty
    Public Property otherPhone As String = String.Empty
    Public Property email As String = String.Empty
    ''' <summary>
    ''' A new person starts on both the email and mail lists until these are set to False.
    ''' </summary>
    Public Property emailList As Boolean = True
    Public Property mailList As Boolean = True
    Public Property reasonForMailListExclusion As String = String.Empty

    Public Property website As String = String.Empty
    Public Property contact As String = String.Empty
    Public Property rescueContact As String = String.Empty
    Public Property notes As String = String.Empty
    Public Property entityType As String = String.Empty
    Public Property rescue As Boolean = False
    Public Property hospital As Boolean = False
    Public flag As Boolean = False
    Public flagReason As String = String.Empty
    Shared Sub getPersonalInfo()
        ' * Retrieves existing information for a PCO and stores the results in global fields
        ' ************************* Get People Information ************************************** 

        Dim dsPCO As New DataSet
        Dim lastName As String = String.Empty
        Dim firstName As String = String.Empty
        Dim street As String = String.Empty
        Dim street2 As String = String.Empty
        Dim city As String = String.Empty
        Dim state As String = String.Empty
        Dim zip As String = String.Empty
        Dim phone As String = String.Empty

        ' Cleared first so that when no row is found, the globals hold no text and no photo
        ' instead of the previous person's.
        g_pcoIdentification = String.Empty
        g_pcoPhoto = Nothing

        ' Next, extract the demographic values from the primary contact record
        dsPCO = peopleDB.GetPersonalInfo("dtPerson", g_peopleIDs(0))
        ' Only the first row is used; with zero rows nothing below runs, including the photo
        ' lookup.
        If dsPCO.Tables("dtPerson").Rows.Count > 0 Then
            ' A database null becomes an empty string; any other value is implicitly converted
            ' from Object to String.
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("lastName")) Then
                lastName = String.Empty
            Else
                lastName = dsPCO.Tables("dtPerson").Rows(0)("lastName")
                ' Doubling & keeps it literal where Windows Forms treats a single & as a mnemonic
                ' prefix, e.g. "Smith & Co" becomes "Smith && Co".
                lastName = lastName.Replace("&", "&&")
            End If

            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("firstName")) Then
                firstName = String.Empty
            Else
                firstName = dsPCO.Tables("dtPerson").Rows(0)("firstName")
                firstName = firstName.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("street")) Then
                street = String.Empty
            Else
                street = dsPCO.Tables("dtPerson").Rows(0)("street")
                street = street.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("street2")) Then
                street2 = String.Empty
            Else
                street2 = dsPCO.Tables("dtPerson").Rows(0)("street2")
                street2 = street2.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("city")) Then
                city = String.Empty
            Else
                city = dsPCO.Tables("dtPerson").Rows(0)("city")
                city = city.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("state")) Then
                state = String.Empty
            Else
                state = dsPCO.Tables("dtPerson").Rows(0)("state")
                state = state.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("zip")) Then
                zip = String.Empty
            Else
                zip = dsPCO.Tables("dtPerson").Rows(0)("zip")
                zip = zip.Replace("&", "&&")
            End If
            If IsDBNull(dsPCO.Tables("dtPerson").Rows(0)("phone")) Then
                phone = String.Empty
            Else
                ' Phone is the only field whose & is not doubled.
                phone = dsPCO.Tables("dtPerson").Rows(0)("phone")
            End If

            ' The comparison reduces to whether street2 is empty; if it is, the street2 line is
            ' left out entirely so the text has no blank line.
            If street2 = String.Empty = True Then
                ' A whitespace-only first name counts as absent. Example: "Doe", "Jane", "1 Main",
                ' "Town", "ST", "12345", "555" gives the lines "Doe, Jane", "1 Main", "Town, ST
                ' 12345", "555", with two spaces before the zip.
                If firstName.Trim.Length > 0 Then
                    g_pcoIdentification = lastName + ", " + firstName + vbCrLf + street + vbCrLf + city + ", " + state + "  " + zip _
                        + vbCrLf + phone
                Else
                    g_pcoIdentification = lastName + vbCrLf + street + vbCrLf + city + ", " + state + "  " + zip _
                        + vbCrLf + phone
                End If
            Else
                If firstName.Trim.Length > 0 Then
                    g_pcoIdentification = lastName + ", " + firstName + vbCrLf + street + vbCrLf + street2 + vbCrLf + city + ", " + state + "  " + zip _
                        + vbCrLf + phone
                Else
                    g_pcoIdentification = lastName + vbCrLf + street + vbCrLf + street2 + vbCrLf + city + ", " + state + "  " + zip _
                                      + vbCrLf + phone
                End If

            End If

            ' Retrieve the photo for this PCO, if it exists

            g_artifactEntity = "Person"
            ' Looks up the artifact of type "Photo" for this person; a Nothing result leaves
            ' g_pcoPhoto as Nothing.
            Dim photoArray As Byte() = artifactsDB.GetArtifactImageArtifactTypeId(g_artifactEntity, "Photo",
                                                                                  g_peopleIDs(0))
            If Not photoArray Is Nothing Then
                ' Change value back to an Image.
                Dim ms As New MemoryStream(photoArray)
                ' The stream is not disposed; an Image made with Image.FromStream needs its stream
                ' open for as long as the image is used.
                g_pcoPhoto = Image.FromStream(ms)
            End If

        End If
    End Sub
End Class
