' Prints a list of active or inactive volunteers, with on-screen preview or direct printing.
' Volunteers are loaded from the database into a fixed array of structures, and the row count is
' kept for printing. The PrintDocument's PrintPage handler draws the shared page header, column
' headings and one line per volunteer. Form-level counters carry the current page number and the
' next row index from one page to the next. Both counters are reset only on page one or when the
' list ends.
Imports System.Security
Imports System.Drawing.Printing
Partial Public Class Frm1VolunteerReport


    ''' <summary>
    ''' One volunteer's printable fields, each copied as text from a data row.
    ''' </summary>
    Public Structure volunteerInfo
        Public lastName As String
        Public firstName As String
        Public phone As String
        Public otherPhone As String
        Public email As String
    End Structure

    Dim ymin As Integer 'y coordinate location of next insert
    Dim m_paperWidth As Integer
    Dim m_active As String = True
    Dim m_pageNo As Integer = 0
    ''' <summary>
    ''' Index of the next volunteer to draw; it persists between PrintPage calls so each page
    ''' continues where the previous one stopped.
    ''' </summary>
    Dim z As Integer = 0
    ''' <summary>
    ''' Rows loaded by the last fill; printing stops here, not at the array's length.
    ''' </summary>
    Dim m_volunteerArrayCount As Integer
    Dim m_reportTitle As String = "Volunteer Report"
    Dim subHeading_font As Font = New Font("Times New Roman", 15, FontStyle.Regular, GraphicsUnit.Point)
    Dim detail_font As Font = New Font("Times New Roman", 13, FontStyle.Regular, GraphicsUnit.Point)

    Dim WithEvents m_PrintDocument As New PrintDocument
    Dim m_requestingForm As String = String.Empty
    ''' <summary>
    ''' Upper bound 800 gives 801 slots; fillVolunteerArray rejects more than 799 rows.
    ''' </summary>
    Dim volunteerArray(800) As volunteerInfo

    Private Sub Frm1VolunteerReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblTitle.Text = "Volunteer Report"

            Call SetFormCommonCode()
            BtnClose.Enabled = True
            ' Must be set before the fill so the first load lists active volunteers.
            rbActive.Checked = True
            Call fillVolunteerArray()
            ' The preview dialog renders this document, which raises PrintPage once per page.
            dlgPrintPreview.Document = m_PrintDocument

        Catch ex As Exception
            CommonHelper.WriteErrorLog("Error occurred:  Frm1VolunteerReport.Frm1VolunteerReport_Load: " & ex.Message & " : " & ex.StackTrace)
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm


        lblMessage.Text = g_message

        Dim i As New Icon(My.Resources.myIcon)
        Me.Icon = i
        Dim formNm As String = Me.Name
        ' Remove(0, 4) drops the first four characters of the form name, so "Frm1VolunteerReport"
        ' shows as "VolunteerReport".
        Me.Text = My.Resources.myAppName & " - " & My.Resources.myAppVersion & " - " & formNm.Remove(0, 4)
        CommonHelper.CommonControlLocationOne(lblTitle, lblMessage, Me)
        CommonHelper.setControlsOne(Me)
    End Sub

    ''' <summary>
    ''' Rows are copied by index, so slots past the new count keep values from an earlier fill;
    ''' printing reads only up to m_volunteerArrayCount.
    ''' </summary>
    Private Sub fillVolunteerArray()

        If rbActive.Checked Then
            m_active = "True"
        Else
            m_active = "False"
        End If
        ' CBool turns the "True" or "False" text into the active filter.
        Dim ds As DataSet = volunteerDB.GetVolunteers("dtVolunteer", CBool(m_active))

        m_volunteerArrayCount = ds.Tables("dtVolunteer").Rows.Count

        If ds.Tables("dtVolunteer").Rows.Count > 799 Then
            MessageBox.Show("Array is not large enough, please contact ZALRINIX at 555-0100." & vbCrLf & "You may have to leave a message")
            Me.Close()
            Exit Sub
        End If

        For i = 0 To ds.Tables("dtVolunteer").Rows.Count - 1
            ' ToString turns a NULL column into an empty string.
            volunteerArray(i).lastName = ds.Tables("dtVolunteer").Rows(i).Item("lastName").ToString()
            volunteerArray(i).firstName = ds.Tables("dtVolunteer").Rows(i).Item("firstName").ToString()
            volunteerArray(i).phone = ds.Tables("dtVolunteer").Rows(i).Item("phone").ToString()
            volunteerArray(i).otherPhone = ds.Tables("dtVolunteer").Rows(i).Item("otherPhone").ToString()
            volunteerArray(i).email = ds.Tables("dtVolunteer").Rows(i).Item("email").ToString()
        Next
    End Sub

    Private Sub BtnPrintPreview_Click(sender As Object, e As EventArgs) Handles BtnPrintPreview.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty

        ' Refill so the preview reflects the current radio button choice.
        Call fillVolunteerArray()

        Try
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()

        Catch ex As Exception
            MsgBox("The printing operation failed" & vbCrLf & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Prints the array from the last load or preview, without refilling it.
    ''' </summary>
    Private Sub BtnPrintReport_Click(sender As Object, e As EventArgs) Handles BtnPrintReport.Click
        g_message = String.Empty
        lblMessage.Text = String.Empty
        Dim dialog As New PrintDialog

        dialog.Document = m_PrintDocument
        ' Only whole-document printing is offered, since PrintPage has no page-range handling.
        dialog.AllowSelection = False
        dialog.AllowSomePages = False
        Dim result As DialogResult = dialog.ShowDialog()
        If result.Equals(DialogResult.OK) Then
            m_PrintDocument.Print()
        End If

    End Sub

    Private Sub m_PrintDocument_PrintPage(sender As Object, e As PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ' Each page starts drawing at the top margin.
        ymin = e.MarginBounds.Top
        m_pageNo += 1
        ' Paper width of the page being drawn (read here, not at Load, so the form opens on a
        ' machine with no printer installed).
        m_paperWidth = e.PageBounds.Width

        Call cReports.allPageStuff(e, m_reportTitle, m_pageNo, m_paperWidth)
        ' Page one resets the row index so every new preview or print starts at the first
        ' volunteer.
        If m_pageNo = 1 Then
            z = 0
            Call printPageOneStuff(e)
        Else
            Call printAdditionalPageStuff(e)
        End If

        ' The loop runs to the count inclusive; the extra pass marks the end. Each row adds 15,
        ' and reaching 900 breaks the page without advancing z, so that row opens the next page.
        ' With a top margin of 100, headings leave ymin at 185, rows fill 200 to 890 (47 rows),
        ' and the 48th would reach 905.
        For z = z To m_volunteerArrayCount
            If z < m_volunteerArrayCount Then
                ymin += 15
                If ymin < 900 Then
                    Call printIt(e)
                Else
                    e.HasMorePages = True
                    Exit For
                End If
            Else
                ' Resetting the page number lets the next preview or print begin again at page
                ' one.
                m_pageNo = 0
                e.HasMorePages = False
            End If
        Next

    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Only the close button is passed, so key handling can act on no other button.
        CommonHelper.frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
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
    ''' Leaves room below the page header, as the reminder report does.
    ''' </summary>
    Private Sub printPageOneStuff(ByVal e As PrintPageEventArgs)
        ' First and later pages leave the same 75-unit gap under the header.
        ymin += 75
        printHeadings(e)
    End Sub

    Private Sub printAdditionalPageStuff(ByVal e As PrintPageEventArgs)
        ymin += 75
        printHeadings(e)
    End Sub

    ''' <summary>
    ''' Column headings above the rows, at the positions printIt uses.
    ''' </summary>
    Private Sub printHeadings(ByVal e As PrintPageEventArgs)
        Dim left As Integer = e.MarginBounds.Left
        e.Graphics.DrawString("Name", subHeading_font, Brushes.Black, left, ymin)
        e.Graphics.DrawString("Phone", subHeading_font, Brushes.Black, left + 200, ymin)
        e.Graphics.DrawString("Other Phone", subHeading_font, Brushes.Black, left + 320, ymin)
        e.Graphics.DrawString("Email", subHeading_font, Brushes.Black, left + 440, ymin)
        ' Small gap before the first row, which itself adds 15 before drawing.
        ymin += 10
    End Sub

    ''' <summary>
    ''' Draws volunteer z on the line at ymin: name, phones and e-mail.
    ''' </summary>
    Private Sub printIt(ByVal e As PrintPageEventArgs)
        Dim left As Integer = e.MarginBounds.Left
        ' z is the shared row index advanced by PrintPage.
        With volunteerArray(z)
            ' Null names arrive as empty text, so a volunteer with no names prints as ", ".
            e.Graphics.DrawString(.lastName & ", " & .firstName, detail_font, Brushes.Black, left, ymin)
            e.Graphics.DrawString(.phone, detail_font, Brushes.Black, left + 200, ymin)
            e.Graphics.DrawString(.otherPhone, detail_font, Brushes.Black, left + 320, ymin)
            e.Graphics.DrawString(.email, detail_font, Brushes.Black, left + 440, ymin)
        End With
    End Sub

End Class
