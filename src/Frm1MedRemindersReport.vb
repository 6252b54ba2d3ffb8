' Shows a form for the medication reminders due on g_dateForTodaysMeds and prints them as a paged
' report through a shared PrintDocument. The preview and print buttons both go through
' m_PrintDocument. Its PrintPage handler draws the page header and column headings, then reloads
' the reminder rows and draws them from row index z downward. The fields ymin, z, m_pageNo and
' m_charactersToPrint carry state between PrintPage, printNewPageStuff and printIt, and between
' pages, so each page picks up at the row where the previous one stopped. Setting m_pageNo back to
' 0 after the last page lets a later preview or print start again from the first row.
Imports System.Drawing.Printing
Imports System.Data.SQLite
Public Class Frm1MedRemindersReport

    ''' <summary>
    ''' ymin is the current vertical drawing position on the page, z is the next row index to print
    ''' and keeps its value between PrintPage calls, and m_pageNo counts pages within one print run.
    ''' </summary>
    Dim dsMedReminders As New DataSet, ymin As Integer, m_paperWidth As Integer,
        m_pageNo As Integer = 0, m_charactersPrinted As Integer,
         m_charactersToPrint As Integer, medRecords As Object, z As Integer = 0
    Dim m_reportTitle As String = "Med Reminders"
    Private WithEvents m_PrintDocument As New System.Drawing.Printing.PrintDocument
    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1MedRemindersReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Med Reminders Report"
            SetFormCommonCode()
            LblDate.Text = "Med Reminders for " & g_dateForTodaysMeds

            dlgPrintPreview.Document = m_PrintDocument
            ' PaperSize.Width is in hundredths of an inch, so the fallback of 850, used when no
            ' valid printer is set up, means 8.5 inches.
            m_paperWidth = If(dlgPrint.PrinterSettings.IsValid, dlgPrint.DefaultPageSettings.PaperSize.Width, 850)

        Catch ex As Exception
            ' The full message and stack trace go to the error log, while the user only sees a
            ' general message.
            CommonHelper.WriteErrorLog("Error occurred:  Frm1MedRemindersReport.Frm1MedRemindersReport_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()

        g_formWidth = Me.Width
        lblObjectIdentification.Text = String.Empty
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        BtnClose.Select()
        Me.Icon = Me.Icon
        ' Drops the first four characters of the form name, so Frm1MedRemindersReport becomes
        ' MedRemindersReport in the window title; a name shorter than four characters would throw.
        Dim windowTitleForm As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & windowTitleForm
        CommonHelper.CommonControlLocationOne(lblTitle, (lblMessage), Me)
        CommonHelper.setControlsOne((Me))
    End Sub

    Private Sub Fillgrid()

    End Sub

    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim TextFont As New Font("Times New Roman", 15, FontStyle.Regular, GraphicsUnit.Point)

        'all page stuff
        m_pageNo += 1
        cReports.allPageStuff(e, m_reportTitle, m_pageNo, m_paperWidth)
        ' On the first page of a run, printing starts from row 0; m_pageNo is set back to 0 after
        ' the last page, so each new preview or print begins here.
        If m_pageNo = 1 Then z = 0
        ' printNewPageStuff leaves ymin at 200 on the column headings, so the first row below them
        ' lands at 220.
        printNewPageStuff(e)

        ' The rows are fetched again on every page and indexed by the z carried over from the
        ' earlier page, so the query must return the same rows in the same order each time.
        dsMedReminders = medsDB.GetMedRemindersPopulate("dtMedReminders", g_dateForTodaysMeds)

        ' When the loop runs to its end, z equals Rows.Count, which the test after the loop reads
        ' as the end of the report.
        For z = z To dsMedReminders.Tables("dtMedReminders").Rows.Count - 1

            ymin += 20

            ' Worked example: with no notes, rows land at 220, 240 up to 960, giving 38 rows per
            ' page; a 39th row would move ymin to 980 and end the page, leaving z on that
            ' unprinted row.
            If ymin > 960 Then Exit For

            Dim vMedReminder As cMed = New cMed
            Dim animal As String = dsMedReminders.Tables("dtMedReminders").Rows(z)("animal")
            Dim notes As String = dsMedReminders.Tables("dtMedReminders").Rows(z)("notes").trim()

            vMedReminder = getMedReminder(vMedReminder, z)

            If enoughSpaceToPrint(vMedReminder, e) Then
                printIt(e, vMedReminder, animal, notes)
                ' Notes that did not fit leave z on this row, so the next page begins with this
                ' same row.
                If m_charactersToPrint > 0 Then Exit For
            Else
                Exit For
            End If

        Next
        If z < dsMedReminders.Tables("dtMedReminders").Rows.Count Then
            e.HasMorePages = True
        Else
            m_pageNo = 0
            e.HasMorePages = False
        End If

    End Sub

    Private Function enoughSpaceToPrint(medrecord, e)
        Return True
    End Function

    Private Function getMedReminder(medRecord, z)
        ' The parameters are untyped, so these fields are set late-bound on the cMed passed in,
        ' and that same object is returned.
        medRecord.animalName = dsMedReminders.Tables("dtMedReminders").Rows(z)("animalName")
        medRecord.medicineName = dsMedReminders.Tables("dtMedReminders").Rows(z)("medicineName")
        medRecord.thisDosageAndPrescription = dsMedReminders.Tables("dtMedReminders").Rows(z)("thisDosageAndPrescription")
        ' Each column is cut to a fixed width and marked with an ellipsis: a 20-character animal
        ' name becomes its first 15 characters plus "...", 18 in all; the medicine keeps 13
        ' characters and the dosage 30.
        If Len(medRecord.animalName) > 15 Then
            medRecord.animalName = Strings.Left(medRecord.animalName, 15)
            medRecord.animalName &= "..."
        End If
        If Len(medRecord.medicineName) > 13 Then
            medRecord.medicineName = Strings.Left(medRecord.medicineName, 13)
            medRecord.medicineName &= "..."
        End If
        If Len(medRecord.thisDosageAndPrescription) > 30 Then
            medRecord.thisDosageAndPrescription = Strings.Left(medRecord.thisDosageAndPrescription, 30)
            medRecord.thisDosageAndPrescription &= "..."
        End If
        Return medRecord
    End Function

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs)
        Try
            'print
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()

        Catch ex As Exception
            MsgBox("The printing operation failed" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs)

        g_message = String.Empty
        lblMessage.Text = String.Empty

        Try
            'print
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()

        Catch ex As Exception
            MsgBox("The printing operation failed" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub BtnPrintPreview_Click(sender As Object, e As EventArgs) Handles BtnPrintPreview.Click

        Try
            'print
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            ' The preview dialog was bound to m_PrintDocument in Load, so showing it runs
            ' PrintPage for every page to build the preview.
            dlgPrintPreview.ShowDialog()

        Catch ex As Exception
            MsgBox("The printing operation failed" & ControlChars.NewLine & ex.Message)
        End Try

        ' Clears the shared message after the preview closes, whether or not it failed.
        g_message = String.Empty

    End Sub

    Private Sub BtnPrintReport_Click(sender As Object, e As EventArgs) Handles BtnPrintReport.Click

        Dim dlg = New PrintDialog()
        dlg.Document = m_PrintDocument
        ' Selection and page ranges are turned off; PrintPage draws the whole report from its
        ' first row either way.
        dlg.AllowSelection = False
        dlg.AllowSomePages = False
        If dlg.ShowDialog().Equals(DialogResult.OK) Then
            ' Print raises PrintPage once per page until a page sets HasMorePages to False.
            m_PrintDocument.Print()
        End If
        g_message = String.Empty

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Starts the rows of a new page below the header, with the date and the column headings.
    ''' </summary>
    Private Sub printNewPageStuff(ByVal e As PrintPageEventArgs)
        Dim left As Integer = e.MarginBounds.Left
        ' The date line sits at 175 and the headings at 200, with the column offsets 110, 260 and
        ' 400 matching those used in printIt.
        ymin = 175
        m_charactersToPrint = 0
        Using headingFont As New Font("Times New Roman", 13, FontStyle.Bold, GraphicsUnit.Point)
            e.Graphics.DrawString("Med Reminders for " & g_dateForTodaysMeds.ToShortDateString, headingFont, Brushes.Black, left, ymin)
            ymin += 25
            e.Graphics.DrawString("Animal", headingFont, Brushes.Black, left, ymin)
            e.Graphics.DrawString("Name", headingFont, Brushes.Black, left + 110, ymin)
            e.Graphics.DrawString("Medicine", headingFont, Brushes.Black, left + 260, ymin)
            e.Graphics.DrawString("Dosage", headingFont, Brushes.Black, left + 400, ymin)
        End Using
    End Sub

    ''' <summary>
    ''' Draws one reminder at ymin and its notes below it. The notes that do not fit above y 960
    ''' are counted in m_charactersToPrint.
    ''' </summary>
    Private Sub printIt(ByVal e As PrintPageEventArgs, ByVal medReminder As cMed, ByVal animal As String, ByVal notes As String)
        Dim left As Integer = e.MarginBounds.Left
        Using rowFont As New Font("Times New Roman", 12, FontStyle.Regular, GraphicsUnit.Point)
            e.Graphics.DrawString(animal, rowFont, Brushes.Black, left, ymin)
            e.Graphics.DrawString(medReminder.animalName, rowFont, Brushes.Black, left + 110, ymin)
            e.Graphics.DrawString(medReminder.medicineName, rowFont, Brushes.Black, left + 260, ymin)
            e.Graphics.DrawString(medReminder.thisDosageAndPrescription, rowFont, Brushes.Black, left + 400, ymin)
            ' Reset before the notes, so a row without notes leaves nothing to carry to the next
            ' page.
            m_charactersToPrint = 0
            If notes <> String.Empty Then
                ymin += 20
                Dim linesFilled As Integer
                ' The notes area is indented 110 and runs down to y 960; Math.Max keeps its height
                ' at least 1 when ymin is already at or past 960, so MeasureString still gets a
                ' positive area.
                Dim area As New SizeF(e.MarginBounds.Width - 110, Math.Max(1, 960 - ymin))
                ' MeasureString returns in m_charactersPrinted how many characters fit in the
                ' area, and the drawn substring is cut to that count; for example, 500 characters
                ' of notes with 300 fitting draws 300 and leaves m_charactersToPrint at 200.
                Dim used As SizeF = e.Graphics.MeasureString(notes, rowFont, area, StringFormat.GenericDefault, m_charactersPrinted, linesFilled)
                e.Graphics.DrawString(notes.Substring(0, m_charactersPrinted), rowFont, Brushes.Black, New RectangleF(left + 110, ymin, area.Width, area.Height))
                ' ymin moves down by the measured height of the drawn notes, so the next row
                ' starts below them.
                ymin += used.Height
                m_charactersToPrint = notes.Length - m_charactersPrinted
            End If
        End Using
    End Sub

End Class
