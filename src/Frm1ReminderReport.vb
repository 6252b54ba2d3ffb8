' Builds and prints a report of reminders due within a chosen window of 30 days, 60 days or ten
' years ahead. Both print buttons first call fillReminderArray, which fetches rows into
' dsReminders and copies them into the fixed reminderArray. m_reminderArrayCount records how many
' of those rows are valid. The preview dialog or Print then raises PrintPage once per page, and
' each page draws one row every 15 units through printIt. The shared fields ymin and z carry the
' vertical position and the next row index between pages, and m_pageNo is reset to 0 after the
' last row so a later print job starts again at page 1.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data
Imports ZALRINIX.One.CommonHelper
Imports ZALRINIX.One.DbExecution
Imports ZALRINIX.One.Module1

Public Class Frm1ReminderReport
    Dim dsReminders As New DataSet

    ''' <summary>
    ''' Vertical drawing position on the current page, reset to the top margin at the start of each
    ''' PrintPage call.
    ''' </summary>
    Dim ymin As Integer
    Dim m_paperWidth As Integer
    Dim m_active As String = True
    Dim m_pageNo As Integer = 0
    ''' <summary>
    ''' Index of the next reminder to print; as a field it survives between PrintPage calls, so each
    ''' page resumes where the previous one stopped, and printIt reads it to pick its row.
    ''' </summary>
    Dim z As Integer = 0

    ''' <summary>
    ''' Only slots 0 to m_reminderArrayCount - 1 hold rows from the latest fetch; slots past it may
    ''' keep older data but are never printed.
    ''' </summary>
    Dim m_reminderArrayCount As Integer

    Structure reminderInfo
        Dim animalName As String
        Dim animal As String
        Dim dueDate As Date
        Dim type As String
        Dim kind As String
        Dim notes As String
    End Structure

    Dim m_reportTitle As String = "Reminder Report"
    Dim subHeading_font As New Font("Times New Roman", 15, FontStyle.Regular, GraphicsUnit.Point)
    Dim detail_font As New Font("Times New Roman", 13, FontStyle.Regular, GraphicsUnit.Point)

    Private WithEvents m_PrintDocument As New PrintDocument()
    Dim m_requestingForm As String = String.Empty

    Dim reminderArray(700) As reminderInfo

    Private Sub Frm1ReminderReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            lblTitle.Text = "Reminder Report"

            SetFormCommonCode()
            rb30Days.Checked = True

            dlgPrintPreview.Document = m_PrintDocument
            ' Uses the default printer's paper width, or 850 in the same hundredths-of-an-inch
            ' units when the printer settings are not valid; the width is passed to
            ' cReports.allPageStuff on every page.
            m_paperWidth = If(dlgPrint.PrinterSettings.IsValid, dlgPrint.DefaultPageSettings.PaperSize.Width, 850)

        Catch ex As Exception
            WriteErrorLog("Error occurred:  Frm1ReminderReport.Frm1ReminderReport_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message
        Dim ico As Icon
        ico = New Icon(myIcon)
        Me.Icon = ico
        ' Drops the first four characters of the form name, so "Frm1ReminderReport" shows as
        ' "ReminderReport" in the caption.
        Dim name As String = Me.Name.Remove(0, 4)
        Me.Text = myAppName & " - " & myAppVersion & " - " & name

        CommonControlLocationOne(lblTitle, lblMessage, Me)

        setControlsOne(Me)

    End Sub

    Private Sub BtnPrintPreview_Click(sender As Object, e As EventArgs) Handles BtnPrintPreview.Click
        ' The array is refilled before each preview so a changed radio button choice takes effect.
        fillReminderArray()

        Try

            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Catch ex As Exception
            MsgBox("The printing operation failed" & vbNewLine & ex.Message)
        End Try
        g_message = String.Empty
    End Sub

    Private Sub BtnPrintReport_Click(sender As Object, e As EventArgs) Handles BtnPrintReport.Click
        fillReminderArray()
        Dim dialog As PrintDialog = New PrintDialog
        dialog.Document = m_PrintDocument
        ' Selection and page ranges are turned off because PrintPage always walks the whole list
        ' from row 0.
        dialog.AllowSelection = False
        dialog.AllowSomePages = False
        If dialog.ShowDialog().Equals(DialogResult.OK) Then
            m_PrintDocument.Print()
        End If
        g_message = String.Empty

    End Sub

    Private Sub fillReminderArray()
        Dim endingDate As DateTime
        ' The first checked button wins; the "All" choice is a ten-year horizon.
        Select Case True
            Case rb30Days.Checked
                endingDate = DateAdd(DateInterval.Day, 30, Today)
            Case rb60days.Checked
                endingDate = DateAdd(DateInterval.Day, 60, Today)
            Case rbAll.Checked
                endingDate = DateAdd(DateInterval.Year, 10, Today)
        End Select

        dsReminders.Clear()
        dsReminders = healthDB.FillReminderArray("dtReminders", endingDate)
        ' reminderArray has slots 0 to 700. Above 699 rows nothing is copied, and the count is
        ' set to 0.
        If dsReminders.Tables!dtReminders.Rows.Count > 699 Then
            MessageBox.Show("Reminder Count Exceeds Array Size, please contact ZALRINIX at 555-0100" & vbNewLine & _
                            "You may have to leave a message.")
            m_reminderArrayCount = 0
            Exit Sub
        End If

        If dsReminders.Tables("dtReminders").Rows.Count > 0 Then
            m_reminderArrayCount = dsReminders.Tables("dtReminders").Rows.Count

            For i As Integer = 0 To dsReminders.Tables("dtReminders").Rows.Count - 1


                ' Only name, animal, due date and kind are copied; type and notes stay unset, and
                ' printIt draws just these four.
                reminderArray(i).animalName = dsReminders.Tables("dtReminders").Rows(i)!animalName
                reminderArray(i).animal = dsReminders.Tables("dtReminders").Rows(i)!animal
                reminderArray(i).dueDate = dsReminders.Tables("dtReminders").Rows(i)!dueDate
                reminderArray(i).kind = dsReminders.Tables("dtReminders").Rows(i)!kind

            Next

        Else
            m_reminderArrayCount = 0
        End If

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub


    Private Sub m_PrintDocument_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ymin = e.MarginBounds.Top
        m_pageNo += 1
        cReports.allPageStuff(e, m_reportTitle, m_pageNo, m_paperWidth)

        ' Page 1 restarts at row 0, so a second preview or print after a finished job begins at
        ' the top of the list.
        If m_pageNo = 1 Then
            z = 0
            printPageOneStuff(e)
        Else
            printAdditionalPageStuff(e)
        End If

        ' For example, with a top margin of 100, ymin starts at 175 and the first row draws at
        ' 190. Rows continue while ymin stays under 900, so 48 rows fit. The 49th row pushes ymin
        ' to 910, sets HasMorePages and exits with z unchanged, so that row opens the next page.
        For Me.z = z To m_reminderArrayCount
            If z < m_reminderArrayCount Then
                ymin += 15
                If ymin < 900 Then
                    printIt(e)
                Else
                    e.HasMorePages = True
                    Exit For
                End If
            Else
                ' Reached once z equals the count, and at once when the list is empty, so an empty
                ' report prints a single page holding only what allPageStuff draws.
                m_pageNo = 0
                e.HasMorePages = False
            End If

        Next

    End Sub

    Private Sub printPageOneStuff(ByVal e)
        ' Leaves 75 units below the top margin before the first detail line;
        ' printAdditionalPageStuff does the same on later pages.
        ymin += 75

    End Sub

    Private Sub printAdditionalPageStuff(ByVal e)
        ymin += 75
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        g_message = String.Empty
        Me.Close()

    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        g_message = String.Empty
        MessageBox.Show("Document not complete yet")
    End Sub

    ''' <summary>
    ''' Draws reminder z on the line at ymin: due date, animal, name and kind.
    ''' </summary>
    Private Sub printIt(ByVal e As Printing.PrintPageEventArgs)
        ' Columns sit at fixed offsets from the left margin: date at 0, animal at 130, name at 260
        ' and kind at 450.
        Dim left As Integer = e.MarginBounds.Left
        With reminderArray(z)
            e.Graphics.DrawString(.dueDate.ToShortDateString, detail_font, Brushes.Black, left, ymin)
            e.Graphics.DrawString(.animal, detail_font, Brushes.Black, left + 130, ymin)
            e.Graphics.DrawString(.animalName, detail_font, Brushes.Black, left + 260, ymin)
            e.Graphics.DrawString(.kind, detail_font, Brushes.Black, left + 450, ymin)
        End With
    End Sub

End Class
