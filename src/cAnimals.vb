''' <summary>
''' Holds the core record for one animal: identity, availability, location, birth date, gender,
''' breeds, ID numbers, last milestone and flag. It also supplies shared helpers that scale an image
''' file down and map animal names between singular and plural. The name helpers search the global
''' g_animalTypesArray over its first g_noOfAnimalTypes columns, where index 0 holds the plural and
''' index 1 the singular, so both depend on that table and count being loaded first.
''' </summary>
Public Class cAnimals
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

    Public animalID As Long = 0
    Public active As Boolean = False
    Public animal As String = String.Empty
    Public animalName As String = String.Empty
    Public litter As Boolean = False
    Public litterName As String = String.Empty
    ''' <summary>
    ''' New animals start available, located "At Rescue", linked to personID 1 and with dateOfBirth
    ''' 1900-01-01, until a caller overwrites them.
    ''' </summary>
    Public available As Boolean = True
    Public location As String = "At Rescue"
    Public dateOfBirth As Date = "1900-01-01"
    Public gender As String = String.Empty
    Public spayedOrNeutered As Boolean = False
    Public breed As String = String.Empty
    Public color As String = String.Empty
    Public rescueAssignedIDNo As String = String.Empty
    Public otherIDNo As String = String.Empty
    Public secondaryBreed As String = String.Empty
    Public lastMilestone As String = String.Empty
    Public lastMilestoneDate As Date = "1900-01-01"
    Public description As String = String.Empty
    Public flag As Boolean = False
    Public flagReason As String = String.Empty
    Public personID As Integer = 1
    ' Resize uploaded image
    Public Shared Function ResizeImages(ByVal m_strFileName, ByVal NewFileName, ByVal maxWidth, ByVal maxHeight, ByVal uploadDir, ByVal qualityPercent)

        ' The parameters are untyped, so they arrive as Object and comparisons with them are
        ' resolved at run time.
        Dim objImageFile As System.Drawing.Image
        objImageFile = System.Drawing.Image.FromFile(m_strFileName)
        Dim ratio As Double
        Dim intNewWidth As Integer
        Dim intNewHeight As Integer
        ' Only an image over either limit is scaled. The longer side (width on a tie) is set to
        ' its limit and the other side is divided by the same ratio: for 1600x1200 with limits
        ' 800x800, the ratio is 2, giving 800x600. An image already within both limits keeps its
        ' size but is still copied into a new Bitmap.
        If objImageFile.Width > maxWidth Or objImageFile.Height > maxHeight Then
            If objImageFile.Width >= objImageFile.Height Then
                intNewWidth = maxWidth
                ratio = objImageFile.Width / maxWidth
                intNewHeight = CInt(objImageFile.Height / ratio)
            Else
                intNewHeight = maxHeight
                ratio = objImageFile.Height / maxHeight
                intNewWidth = CInt(objImageFile.Width / ratio)
            End If
        Else
            intNewWidth = objImageFile.Width
            intNewHeight = objImageFile.Height
        End If

        Dim bitMap As New Bitmap(objImageFile, intNewWidth, intNewHeight)
        ' The loaded image is disposed once the Bitmap copy exists, which releases the lock
        ' Image.FromFile holds on the file; the caller owns the returned Bitmap and must dispose
        ' it.
        objImageFile.Dispose()
        Return bitMap

    End Function

    ''' <summary>
    ''' Looks up the global g_animal among the singular entries and returns its plural. With no
    ''' match it appends "s", so "Horse" not in the table becomes "Horses".
    ''' </summary>
    Public Shared Function convertAnimalToPlural()
        For n = 0 To g_noOfAnimalTypes - 1
            If g_animalTypesArray(1, n) = g_animal Then
                Return g_animalTypesArray(0, n)
            End If
        Next n
        Return g_animal & "s"
    End Function

    ''' <summary>
    ''' Reverse lookup from a plural to its singular, comparing the argument against index 0 of each
    ''' column in order and returning the first match.
    ''' </summary>
    Public Shared Function convertAnimalToSingular(ByVal m_animalPlural)
        For n = 0 To g_noOfAnimalTypes - 1
            If g_animalTypesArray(0, n) = m_animalPlural Then
                Return g_animalTypesArray(1, n)
            End If
        Next n
        ' Unlike the plural helper, this one has no fallback: a miss shows a message box and
        ' returns the literal "Error", so callers receive that string rather than an exception.
        MessageBox.Show("Conversion of animal to singular error")
        Return "Error"
    End Function

End Class
