' Prints a report for each animal in g_animalIDs through one PrintDocument, which both the preview
' dialog and direct printing use. Each PrintPage call draws the common header through
' cReports.allPageStuff. It then draws either the first-page layout (name, ID, data columns,
' story, profile) or a continuation page. State carried between pages lives in fields: ymin is the
' running vertical position, m_pageNo counts the current animal's pages, animalInfo.description is
' cut down to the unprinted rest of the story, and m_arrayPointer marks the next behaviour row.
' When both story and profile are done, the counters reset and the next animal starts on a new
' page, until the list ends.
Imports ZALRINIX.One.cItemColumn
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class Frm1AnimalReport
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Behaviour rows for the current animal, in slots 0 to 75. fillBehaviorStructure fills them
    ''' and printPersonalityProfile reads them from m_arrayPointer onward.
    ''' </summary>
    Private behaviorArray(75) As behaviorInfo
    Private dsBehaviors As New DataSet
    ''' <summary>
    ''' Running y position where the next item is drawn on the current page. It is reset each page
    ''' by PrintPage and then overwritten by printAnimalName and printMyStory.
    ''' </summary>
    Private ymin As Integer = 0
    Private m_paperWidth As Integer
    Private m_pageNo As Integer = 0
    ''' <summary>
    ''' Late-bound record for the current animal from reportsDB.GetAnimalInfo. Its description is
    ''' shortened in place as story text gets printed.
    ''' </summary>
    Private animalInfo
    ''' <summary>
    ''' Next behaviour row to print. It carries across pages and is reset to 0 when an animal's
    ''' report ends.
    ''' </summary>
    Private m_arrayPointer As Integer = 0
    ''' <summary>
    ''' Index into g_animalIDs of the animal now being printed.
    ''' </summary>
    Private m_animalPointer As Integer = 0
    Private m_myStoryFinished As Boolean
    Private m_behaviorArrayCount As Integer
    Private m_personalityProfileFinished As Boolean = True
    Dim m_reportTitle As String = "Animal Report"
    Dim dsBehaviorsByTypeOfAnimal As New DataSet
    ''' <summary>
    ''' Declared WithEvents so PrintPage below handles the pages for both preview and printing.
    ''' </summary>
    Private WithEvents m_PrintDocument As New Printing.PrintDocument

    Private Sub Frm1AnimalReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            lblTitle.Text = "Animal Report"
            SetFormCommonCode()
            ' The preview dialog shares this document, so preview and print run the same PrintPage
            ' code on the same field state.
            dlgPrintPreview.Document = m_PrintDocument


        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1AnimalReport.Frm1AnimalReport_Load " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try


    End Sub

    Private Sub SetFormCommonCode()


        g_formWidth = Me.Width
        picboxPhoto.Image = g_animalPhoto
        lblObjectIdentification.Text = g_animalIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim icon As New System.Drawing.Icon(myIcon)
        Me.Icon = icon
        ' Drops the first four characters of the form name; "Frm1AnimalReport" gives
        ' "AnimalReport".
        Dim frmTitleName As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & frmTitleName

        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)

        CommonHelper.setControlsOne(Me)

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub


    Private Sub BtnEdit_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs)
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub BtnPrintPreview_Click(sender As Object, e As EventArgs) Handles BtnPrintPreview.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Try
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnPrintReport_Click(sender As Object, e As EventArgs) Handles BtnPrintReport.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty


        Dim dialogObj As New PrintDialog
        dialogObj.Document = m_PrintDocument
        dialogObj.AllowSelection = False
        dialogObj.AllowSomePages = False
        Dim result As DialogResult = dialogObj.ShowDialog()
        If result.Equals(DialogResult.OK) = True Then
            ' Print raises PrintPage again and again until a call sets HasMorePages to False.
            m_PrintDocument.Print()
        End If

    End Sub

    Private Sub m_PrintDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        ymin = e.MarginBounds.Top
        ' Pages are counted per animal, so page 1 of every animal gets the first-page layout.
        m_pageNo += 1
        ' Paper width of the page being drawn, in hundredths of an inch (read here, not at Load,
        ' so the form opens on a machine with no printer installed).
        m_paperWidth = e.PageBounds.Width
        cReports.allPageStuff(e, m_reportTitle, m_pageNo, m_paperWidth)

        If m_pageNo = 1 Then
            printPageOneStuff(e)
        Else
            printAdditionalPageStuff(e)
        End If
        ' When story and profile are both done, the page and row counters reset. Example with
        ' three IDs: the pointer goes 0, 1, 2, and each step sets HasMorePages so the next animal
        ' starts on a fresh page; after the last one the pointer wraps to 0 and printing stops,
        ' leaving the state ready for another run.
        If m_myStoryFinished Then
            If m_personalityProfileFinished Then
                m_pageNo = 0
                m_arrayPointer = 0

                If m_animalPointer < g_animalIDs.Count - 1 Then
                    m_animalPointer += 1

                    ' fillBehaviorStructure sets yesOrNo and notes only when a stored answer
                    ' exists, so clearing the slots keeps one animal's answers from showing under
                    ' the next.
                    For arrayCount = 0 To 75
                        behaviorArray(arrayCount) = Nothing
                    Next
                    e.HasMorePages = True
                Else
                    m_animalPointer = 0
                    ' Same clearing for the final animal, so a repeated preview or print starts
                    ' with empty slots.
                    Array.Clear(behaviorArray, 0, behaviorArray.Length)
                    e.HasMorePages = False
                End If


            Else
                e.HasMorePages = True

            End If
        Else
            e.HasMorePages = True
        End If

    End Sub

    Private Sub printPageOneStuff(e)
        ' Loading the record on every first page also restores the full description for the story.
        animalInfo = reportsDB.GetAnimalInfo(g_animalIDs.Item(m_animalPointer))
        g_animal = animalInfo.animal
        fillBehaviorStructure()
        ' With no behaviours the profile counts as done from the start, so that animal ends once
        ' its story ends.
        m_personalityProfileFinished = (m_behaviorArrayCount = 0)

        If g_rescueAcronym = "AAA" Then
            printAdoptionDonationBlock(e)
        End If


        printAnimalName(e)
        printAnimalID(e)
        printAnimalData(e)
        printMyStory(e)

        If m_myStoryFinished Then
            ' The profile starts on page 1 only if the story ended above y 900. Otherwise it stays
            ' unfinished and the continuation page prints it.
            If ymin < 900 Then
                If m_behaviorArrayCount = 0 Then
                    m_personalityProfileFinished = True
                Else
                printPersonalityProfile(e)
                End If

            End If
        End If

    End Sub

    Private Sub fillBehaviorStructure()
        Dim animalType As String = cAnimals.convertAnimalToPlural()

        dsBehaviorsByTypeOfAnimal.Clear()
        behaviorArray.Initialize()

        ' The "VALTANOR" rescue gets a list limited to this animal's specific columns; every other
        ' rescue gets the full behaviour list for the animal type.
        Select Case g_rescueAcronym
            Case "VALTANOR"
                dsBehaviorsByTypeOfAnimal = behaviorDB.GetLimitedBehaviorsByAnimalSpecificColumns("dtAnimalBehaviors", animalType, g_animalIDs(m_animalPointer))
            Case Else
                dsBehaviorsByTypeOfAnimal = behaviorDB.GetAnimalBehaviors("dtAnimalBehaviors", animalType)
        End Select
        ' This count bounds both the fill loop and the printing loop in printPersonalityProfile.
        m_behaviorArrayCount = dsBehaviorsByTypeOfAnimal.Tables("dtAnimalBehaviors").Rows.Count

        For loopPointer = 0 To dsBehaviorsByTypeOfAnimal.Tables("dtAnimalBehaviors").Rows.Count - 1
            behaviorArray(loopPointer).behaviorID = dsBehaviorsByTypeOfAnimal.Tables("dtAnimalBehaviors").Rows(loopPointer)("ID")
            behaviorArray(loopPointer).behavior = dsBehaviorsByTypeOfAnimal.Tables("dtAnimalBehaviors").Rows(loopPointer)("behavior")

            Dim dsByAnimalByType As DataSet
            ' Looks up this animal's stored answer for one behaviour; only the first returned row
            ' is used.
            dsByAnimalByType = behaviorDB.GetBehaviorStructure("dtBehavior", behaviorArray(loopPointer).behaviorID, g_animalIDs.Item(m_animalPointer))
            If dsByAnimalByType.Tables("dtBehavior").Rows.Count > 0 Then
                behaviorArray(loopPointer).yesOrNo = dsByAnimalByType.Tables("dtBehavior").Rows(0)("yesOrNo")
                behaviorArray(loopPointer).notes = dsByAnimalByType.Tables("dtBehavior").Rows(0)("notes")
            End If
            dsByAnimalByType.Clear()
        Next
        dsBehaviors.Clear()
    End Sub

    Private Sub printAdditionalPageStuff(e)
        printAnimalName(e)
        printAnimalID(e)
        ' The extra 35 opens a gap between the ID line and the content of a continuation page.
        ymin += 35

        ' A continued story takes the whole page first. The profile starts on a later page once
        ' the story has finished, so it never begins on the page where a continued story ends.
        If m_myStoryFinished Then
            If m_personalityProfileFinished Then
            Else
                If ymin < 900 Then
                    printPersonalityProfile(e)
                End If

            End If
        Else
            printMyStory(e)
        End If
    End Sub

    Private Sub printMyStory(e)
        Dim charactersOnPage As Integer
        Dim linesFilled As Integer
        printMyStoryLabel(e)

        Using strFormat As New StringFormat()
            strFormat.Alignment = StringAlignment.Near
            strFormat.FormatFlags = StringFormatFlags.LineLimit
            strFormat.Trimming = StringTrimming.Word
            ' The story starts at fixed positions: 360 on page 1 below the data columns, 270 on
            ' later pages.
            If m_pageNo = 1 Then
                ymin = 360
            Else
                ymin = 270
            End If
            Dim rectF1 As New RectangleF(e.MarginBounds.Left, ymin, e.MarginBounds.Width, e.MarginBounds.Bottom - ymin)
            ' Keeps the layout height positive when the page position is at or below the bottom
            ' margin.
            If rectF1.Height < 1 Then
                rectF1.Height = 1
            End If

            Using storyFont As New Font("Times New Roman", 16, FontStyle.Regular, GraphicsUnit.Point)
                ' With LineLimit and word trimming, MeasureString reports in charactersOnPage how
                ' many characters fit as whole lines in the rectangle.
                Dim textSize As SizeF = e.Graphics.MeasureString(animalInfo.description, storyFont, New SizeF(rectF1.Width, rectF1.Height), strFormat,
                 charactersOnPage, linesFilled)
                If charactersOnPage > 0 Then
                    e.Graphics.DrawString(animalInfo.description, storyFont, Brushes.Black, rectF1, strFormat)
                    ' Moves below the drawn text plus half a line of spacing.
                    ymin += textSize.Height + (e.Graphics.MeasureString("M", storyFont).Height / 2)
                End If
            End Using

            ' Example: a 3000-character story of which 1800 fit leaves the last 1200 characters in
            ' description, marked unfinished, and the next page prints them.
            If charactersOnPage < Len(animalInfo.description) Then
                animalInfo.description =
                    animalInfo.description.Substring(charactersOnPage)
                m_myStoryFinished = False
            Else
                m_myStoryFinished = True
            End If


        End Using

    End Sub

    ''' <summary>
    ''' The adoption block under the image header of the "AAA" rescue. The report data holds no
    ''' fee, so the block gives the line for it.
    ''' </summary>
    Private Sub printAdoptionDonationBlock(ByVal e As Printing.PrintPageEventArgs)
        Using blockFont As New Font("Times New Roman", 12, FontStyle.Italic, GraphicsUnit.Point)
            ' Drawn 260 units left of the right margin at y 150, the same height the animal name
            ' starts at.
            e.Graphics.DrawString("Adoption Donation: ____________", blockFont, Brushes.Black, e.MarginBounds.Right - 260, 150)
        End Using
    End Sub

    Private Sub printAnimalName(ByVal e As Printing.PrintPageEventArgs)
        ymin = 150
        Using nameFont As New Font("Times New Roman", 20, FontStyle.Bold, GraphicsUnit.Point)
            e.Graphics.DrawString(animalInfo.animalName, nameFont, Brushes.Black, e.MarginBounds.Left, ymin)
            ' Advances by one line height of this font, measured on "M".
            ymin += e.Graphics.MeasureString("M", nameFont).Height
        End Using
    End Sub

    Private Sub printAnimalID(ByVal e As Printing.PrintPageEventArgs)
        Dim idText As String = "ID: " & animalInfo.animalID
        ' The other ID is appended only when it is not empty.
        If animalInfo.otherIDNo <> String.Empty Then idText &= "   Other ID: " & animalInfo.otherIDNo
        Using idFont As New Font("Times New Roman", 13, FontStyle.Regular, GraphicsUnit.Point)
            e.Graphics.DrawString(idText, idFont, Brushes.Black, e.MarginBounds.Left, ymin)
            ymin += e.Graphics.MeasureString("M", idFont).Height
        End Using
    End Sub

    ''' <summary>
    ''' Two columns of the animal's particulars, ending above the story at y 330.
    ''' </summary>
    Private Sub printAnimalData(ByVal e As Printing.PrintPageEventArgs)
        Dim leftColumn As String() = {"Type: " & animalInfo.animal, "Breed: " & animalInfo.breed, "Color: " & animalInfo.color,
                                      "Gender: " & animalInfo.gender, "Date of Birth: " & Format(animalInfo.dateOfBirth, "d")}
        Dim rightColumn As String() = {"Intake: " & Format(animalInfo.dateOfIntake, "d"), "How Acquired: " & animalInfo.howAcquired,
                                       "Other Rescue: " & animalInfo.otherRescue & " " & animalInfo.otherRescueIDNo,
                                       "Where Found: " & animalInfo.whereFound, "Problem: " & animalInfo.problem}
        ' Integer division; the right column starts halfway across the margin width.
        Dim middle As Integer = e.MarginBounds.Left + e.MarginBounds.Width \ 2
        Using dataFont As New Font("Times New Roman", 11, FontStyle.Regular, GraphicsUnit.Point)
            For i As Integer = 0 To leftColumn.Length - 1
                e.Graphics.DrawString(leftColumn(i), dataFont, Brushes.Black, e.MarginBounds.Left, ymin + 5)
                e.Graphics.DrawString(rightColumn(i), dataFont, Brushes.Black, middle, ymin + 5)
                ' Each row advances 19, so the five rows move down 95.
                ymin += 19
            Next
        End Using
    End Sub

    Private Sub printMyStoryLabel(ByVal e As Printing.PrintPageEventArgs)
        ' The label sits 25 above where printMyStory starts the text: 335 on page 1, 245 on later
        ' pages.
        Dim labelY As Integer = If(m_pageNo = 1, 360, 270) - 25
        Using labelFont As New Font("Times New Roman", 14, FontStyle.Bold, GraphicsUnit.Point)
            e.Graphics.DrawString("My Story", labelFont, Brushes.Black, e.MarginBounds.Left, labelY)
        End Using
    End Sub

    ''' <summary>
    ''' The behaviours from m_arrayPointer on, one a line, until the page bottom; what is left goes
    ''' on the next page.
    ''' </summary>
    Private Sub printPersonalityProfile(ByVal e As Printing.PrintPageEventArgs)
        Using headingFont As New Font("Times New Roman", 14, FontStyle.Bold, GraphicsUnit.Point),
              rowFont As New Font("Times New Roman", 11, FontStyle.Regular, GraphicsUnit.Point)
            e.Graphics.DrawString("Personality Profile", headingFont, Brushes.Black, e.MarginBounds.Left, ymin)
            ymin += 25
            ' Rows of 18 units each are drawn until the rows run out or the position reaches the
            ' bottom margin; m_arrayPointer keeps the next row for the following page.
            Do While m_arrayPointer < m_behaviorArrayCount AndAlso ymin < e.MarginBounds.Bottom
                With behaviorArray(m_arrayPointer)
                    e.Graphics.DrawString(.behavior & ": " & .yesOrNo & "  " & .notes, rowFont, Brushes.Black, e.MarginBounds.Left, ymin)
                End With
                ymin += 18
                m_arrayPointer += 1
            Loop
        End Using
        ' PrintPage reads this flag to decide whether the animal needs another page.
        m_personalityProfileFinished = m_arrayPointer >= m_behaviorArrayCount
    End Sub

    ''' <summary>
    ''' One behaviour with this animal's answer and notes. yesOrNo and notes stay unset when no
    ''' answer is stored.
    ''' </summary>
    Public Structure behaviorInfo
        Public behaviorID As Long
        Public behavior As String
        Public yesOrNo As String
        Public notes As String
    End Structure

End Class
