''' <summary>
''' The "Health" report of the animals in g_animalIDs, one animal after another, each starting on
''' a new page: completed health records in date order, pending reminders and medications given.
''' Preview and print both run through m_PrintDocument_PrintPage.
''' </summary>
Public Class Frm1AnimalHealthReport
    Private m_requestingForm As String = String.Empty
    ''' <summary>
    ''' The vertical drawing position on the current page, advanced after each item is drawn.
    ''' </summary>
    Private ymin As Integer = 0
    Private m_paperWidth As Integer
    ''' <summary>
    ''' Pages printed so far for the current animal. A value of 1 triggers a fresh fillHealthLines.
    ''' </summary>
    Private m_pageNo As Integer = 0
    ''' <summary>
    ''' Index into g_animalIDs of the animal being printed.
    ''' </summary>
    Private m_animalPointer As Integer = 0
    ''' <summary>
    ''' The next entry of m_lines to draw. It carries over from one page to the next, so a long
    ''' history continues where the previous page stopped.
    ''' </summary>
    Private m_linePointer As Integer = 0
    ''' <summary>
    ''' Loaded once per animal in fillHealthLines and redrawn at the top of each of that animal's
    ''' pages.
    ''' </summary>
    Private animalInfo As mcReportinfo
    ''' <summary>
    ''' Rebuilt for each animal; heading entries are drawn in a larger bold font.
    ''' </summary>
    Private m_lines As New List(Of reportLine)
    Dim m_reportTitle As String = "Animal Health Report"
    ''' <summary>
    ''' WithEvents attaches m_PrintDocument_PrintPage. Preview and Print share this one document,
    ''' and therefore its page state.
    ''' </summary>
    Private WithEvents m_PrintDocument As New Printing.PrintDocument

    Private Structure reportLine
        Public text As String
        Public heading As Boolean
    End Structure

    Private Sub Frm1AnimalHealthReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Animal Health Report"
            SetFormCommonCode()
            ' The preview dialog is bound once at load and renders through the same PrintPage
            ' handler as printing.
            dlgPrintPreview.Document = m_PrintDocument
        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1AnimalHealthReport.Frm1AnimalHealthReport_Load " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        picboxPhoto.Image = g_animalPhoto
        lblObjectIdentification.Text = g_animalIdentification
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Me.Icon = New Icon(myIcon)
        Me.Text = myAppName & " - " & myAppVersion & " - " & Me.Name.Remove(0, 4)
        CommonControlLocationOne(lblTitle, lblMessage, Me)
        setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrintPreview_Click(sender As Object, e As EventArgs) Handles BtnPrintPreview.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Try
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            ' All counters are reset after the last page, so a later preview or print starts again
            ' from the first animal.
            dlgPrintPreview.ShowDialog()
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnPrintReport_Click(sender As Object, e As EventArgs) Handles BtnPrintReport.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Try
            Dim dialogObj As New PrintDialog
            dialogObj.Document = m_PrintDocument
            ' Printing happens only when the dialog is confirmed; the chosen printer settings
            ' apply to m_PrintDocument.
            If dialogObj.ShowDialog() = DialogResult.OK Then
                m_PrintDocument.Print()
            End If
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One page per call. m_pageNo counts the pages of the current animal; when its lines are all
    ''' printed the next animal starts on the next page.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ' This start position is overwritten by printAnimalNameAndID, which always starts at 165.
        ymin = e.MarginBounds.Top
        m_pageNo += 1
        m_paperWidth = e.PageBounds.Width
        ' The shared page furniture receives the page number within the current animal, not across
        ' the whole report.
        cReports.allPageStuff(e, m_reportTitle, m_pageNo, m_paperWidth)

        ' Lines are built only on an animal's first page; later pages continue drawing from
        ' m_linePointer.
        If m_pageNo = 1 Then
            fillHealthLines()
        End If
        printAnimalNameAndID(e)
        printLines(e)

        ' With two animals, where the first fills two pages, the calls print animal 0 pages 1 and
        ' 2, then animal 1 page 1. After that the pointers return to 0 and HasMorePages is False.
        If m_linePointer < m_lines.Count Then
            e.HasMorePages = True
        Else
            m_pageNo = 0
            m_linePointer = 0
            If m_animalPointer < g_animalIDs.Count - 1 Then
                m_animalPointer += 1
                e.HasMorePages = True
            Else
                m_animalPointer = 0
                e.HasMorePages = False
            End If
        End If
    End Sub

    Private Sub AddLine(text As String, Optional heading As Boolean = False)
        m_lines.Add(New reportLine With {.text = text, .heading = heading})
    End Sub

    ''' <summary>
    ''' Typed Object so both DataRow and DataRowView can be passed, with the indexer resolved at run
    ''' time. A DBNull value becomes an empty string.
    ''' </summary>
    Private Function TextOf(row As Object, column As String) As String
        If IsDBNull(row(column)) Then Return String.Empty
        Return CStr(row(column))
    End Function

    Private Sub fillHealthLines()
        ' The animal is picked by m_animalPointer, which PrintPage advances between animals.
        Dim animalId As Integer = CInt(g_animalIDs(m_animalPointer))
        animalInfo = reportsDB.GetAnimalInfo(animalId)
        m_lines.Clear()
        m_linePointer = 0

        AddLine("Health History", True)
        Dim dsHealth As DataSet = healthDB.GetHealthRecords("dtAnimalHealthRecords", animalId)
        If dsHealth IsNot Nothing Then
            ' Only Complete records are kept, sorted by actionDate and then ID, so same-day
            ' records keep their ID order.
            Dim view As New DataView(dsHealth.Tables("dtAnimalHealthRecords"), "status = 'Complete'", "actionDate, ID", DataViewRowState.CurrentRows)
            For Each row As DataRowView In view
                AddLine(TextOf(row, "actionDate") & "   " & TextOf(row, "type") & "   " & TextOf(row, "kind") & "   " & TextOf(row, "notes"))
            Next
            ' If the query returns Nothing, the heading prints with no line under it.
            If view.Count = 0 Then AddLine("None recorded")
        End If

        AddLine("Pending Reminders", True)
        ' The reminders query takes the animal ID as text.
        Dim dsReminders As DataSet = healthDB.GetRemindersHealthChronology("dtReminders", CStr(animalId))
        If dsReminders IsNot Nothing Then
            For Each row As DataRow In dsReminders.Tables("dtReminders").Rows
                AddLine(TextOf(row, "dueDate") & "   " & TextOf(row, "type") & "   " & TextOf(row, "kind") & "   " & TextOf(row, "notes"))
            Next
            If dsReminders.Tables("dtReminders").Rows.Count = 0 Then AddLine("None")
        End If

        AddLine("Medications Given", True)
        ' medsDB.GetAnimalsMedsRecords reads g_animalID.
        g_animalID = animalId
        ' g_animalID is left holding the last animal printed.
        Dim dsMeds As DataSet = medsDB.GetAnimalsMedsRecords("dtMeds")
        If dsMeds IsNot Nothing Then
            Dim given As Integer = 0
            ' No row filter is applied here; rows are sorted by dateAdministered and then ID, and
            ' only rows whose administered value is True are printed, with DBNull counted as not
            ' given.
            For Each row As DataRowView In New DataView(dsMeds.Tables("dtMeds"), String.Empty, "dateAdministered, ID", DataViewRowState.CurrentRows)
                If Not IsDBNull(row("administered")) AndAlso CBool(row("administered")) Then
                    AddLine(TextOf(row, "dateAdministered") & "   " & TextOf(row, "medicineName") & "   " & TextOf(row, "thisDosageAndPrescription") & "   " & TextOf(row, "notes"))
                    given += 1
                End If
            Next
            ' given counts only the printed rows, so a table with only unadministered rows still
            ' shows "None recorded".
            If given = 0 Then AddLine("None recorded")
        End If
    End Sub

    Private Sub printAnimalNameAndID(e As Printing.PrintPageEventArgs)
        ' Every page starts the animal's name at 165, whatever margin top PrintPage set.
        ymin = 165
        Using nameFont As New Font("Times New Roman", 18, FontStyle.Bold, GraphicsUnit.Point),
              idFont As New Font("Times New Roman", 12, FontStyle.Regular, GraphicsUnit.Point)
            e.Graphics.DrawString(animalInfo.animalName, nameFont, Brushes.Black, e.MarginBounds.Left, ymin)
            ' The height of "M" in each font is used as that font's line height.
            ymin += e.Graphics.MeasureString("M", nameFont).Height
            e.Graphics.DrawString("ID: " & animalInfo.animalID & "   " & animalInfo.animal & " - " & animalInfo.breed & " - " & animalInfo.gender,
                                  idFont, Brushes.Black, e.MarginBounds.Left, ymin)
            ymin += e.Graphics.MeasureString("M", idFont).Height + 15
        End Using
    End Sub

    Private Sub printLines(e As Printing.PrintPageEventArgs)
        Using headingFont As New Font("Times New Roman", 13, FontStyle.Bold, GraphicsUnit.Point),
              rowFont As New Font("Times New Roman", 11, FontStyle.Regular, GraphicsUnit.Point),
              rowFormat As New StringFormat(StringFormatFlags.NoWrap)
            rowFormat.Trimming = StringTrimming.EllipsisCharacter
            ' A line is drawn only while ymin + 22 is above the bottom margin; with the bottom at
            ' 1000 and ymin at 980, 1002 fails the test and the rest goes to the next page.
            Do While m_linePointer < m_lines.Count AndAlso ymin + 22 < e.MarginBounds.Bottom
                Dim line As reportLine = m_lines(m_linePointer)
                If line.heading Then
                    ' A heading takes 32 units in all: an 8-unit gap above and 24 for the text.
                    ymin += 8
                    e.Graphics.DrawString(line.text, headingFont, Brushes.Black, e.MarginBounds.Left, ymin)
                    ymin += 24
                Else
                    ' Rows are indented 20 and clipped to one 20-high line with NoWrap and an
                    ' ellipsis, so long notes are cut short instead of wrapping over the next row.
                    e.Graphics.DrawString(line.text, rowFont, Brushes.Black, New RectangleF(e.MarginBounds.Left + 20, ymin, e.MarginBounds.Width - 20, 20), rowFormat)
                    ymin += 19
                End If
                ' The pointer advances only after a line is drawn, so the next page starts at the
                ' first undrawn line.
                m_linePointer += 1
            Loop
        End Using
    End Sub

End Class
