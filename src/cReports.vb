Imports System.Drawing.Text

Public Class cReports
    Public recordID As Int64
    Public enteredBy As String
    Public section As String = String.Empty
    Public type As String = String.Empty
    Public kind As String = String.Empty
    Public dueDate As String = String.Empty
    ''' <summary>
    ''' Defaults to 1 January 1900 until a real date is set.
    ''' </summary>
    Public actionDate As Date = "1900-01-01"
    Public vaccineManufacturer As String = String.Empty
    Public vaccineSerialNumber As String = String.Empty
    Public vaccineExpirationDate As String = String.Empty
    Public tagNumber As String = String.Empty
    Public veterinarian As String = String.Empty
    Public clinic As String = String.Empty
    Public weight As Single
    Public weightRecord As Boolean

    'Added to capture all SOAP elements
    Public subjective As String = String.Empty
    Public objective As String = String.Empty
    Public assessment As String = String.Empty
    Public soapPlan As String = String.Empty

    Public microchipNumber As String = String.Empty
    Public results As String = String.Empty
    Public notes As String = String.Empty
    'Reason to kill animal for Tags report.
    Public blurb As String = String.Empty
    Public centerPoint As String

    ''' <summary>
    ''' Parameters are late-bound Objects, so e must expose Graphics and MarginBounds, as
    ''' PrintPageEventArgs does. Page number and date go at the left edge, at y 20 and 43.
    ''' </summary>
    Public Shared Sub allPageStuff(ByVal e As Object, ByVal m_reportTitle As Object, ByVal m_pageNo As Object, ByVal m_paperWidth As Object)
        ''***************Page Header Info'**********
        'This line is for date
        Dim x_center As Double
        Dim x_start As Double
        Dim datestring As String

        Using sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            e.Graphics.TextRenderingHint() = Drawing.Text.TextRenderingHint.AntiAlias
            Using printFont As New Font("Times New Roman", 14, FontStyle.Regular, GraphicsUnit.Point)
                e.Graphics.DrawString("Page " & m_pageNo.ToString, printFont, Brushes.Black, 5, 20, sf)
                ' Today.Date becomes text through the current culture's date format.
                e.Graphics.DrawString(Today.Date, printFont, Brushes.Black, 5, 43, sf)
            End Using
        End Using

        'This is to center the rescue name and report title in a larger font across the page

        Select Case g_rescueAcronym
            ' The "AAA" rescue prints an image in place of the name and address block.
            Case "AAA"

                'put picture at top of page
                Const RotImage As String = "C:\rescue\bin\headerSmall.png"

                ' Image.FromFile throws if the file is missing.
                Using headerImage As Image = System.Drawing.Image.FromFile(RotImage)
                Dim nWidth As Integer = headerImage.Width

                Dim nHeight As Integer = headerImage.Height

                ' Centred on the paper width: with paper 850 and an image 300 wide, x is 275, with
                ' the top at 30.
                Dim pic1 As RectangleF = New RectangleF(((m_paperWidth) / 2 - (nWidth / 2)), 30, nWidth, nHeight)

                Dim startX As Integer = (m_paperWidth - nWidth) / 2


                e.Graphics.DrawImage(headerImage, pic1)
                End Using

            Case Else
                Using reportFont As New Font("Times New Roman", 16, FontStyle.Bold, GraphicsUnit.Point), reportFont2 As New Font("Times New Roman", 14, FontStyle.Regular, GraphicsUnit.Point)

                '*************Page Header***********
                'Center the rescue name in large font
                'This will be the center point for the rescuename, rescue address, phone city st zip
                x_center = (e.marginbounds.right - e.marginbounds.left) / 2 + e.marginbounds.left

                'Begins replace
                ''------------Rescue Name---------------
                g_rescueName = g_rescueName.Replace("&&", "&")
                ' The centre is the middle of the margins: with left 100 and right 750 it is 650 /
                ' 2 + 100 = 425.
                x_start = x_center - e.graphics.measurestring(g_rescueName, reportFont).width / 2
                e.Graphics.DrawString(g_rescueName, reportFont, Brushes.Black, x_start, 30)
                ' The global keeps doubled ampersands between calls, so it is drawn with single
                ' ones and then doubled again.
                g_rescueName = g_rescueName.Replace("&", "&&")

                ''-------------Rescue Address--------------
                g_rescueStreet = g_rescueStreet.Replace("&&", "&")
                x_start = x_center - e.graphics.measurestring(g_rescueStreet, reportFont2).width / 2
                e.Graphics.DrawString(g_rescueStreet, reportFont2, Brushes.Black, x_start, 55)
                ' Same ampersand round trip as the name.
                g_rescueStreet = g_rescueStreet.Replace("&", "&&")

                ''-------------Rescue Address Line 2-----------
                datestring = g_rescueCity + ", " + g_rescueState + "  " + g_rescueZip + "   " + g_rescuePhone
                x_start = x_center - e.graphics.measurestring(datestring, reportFont2).width / 2
                e.Graphics.DrawString(datestring, reportFont2, Brushes.Black, x_start, 80)
                End Using
        End Select
        ''************End Page Header and Page Number Info**********

        ''***********Begin Report Name centered across the page
        e.Graphics.TextRenderingHint() = Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is centred on the paper width, not the margins, at y 125, below header lines
        ' at 30, 55 and 80.
        Using fnt As New Font("Times New Roman", 22)
        Dim ts As New SizeF
        ts = e.Graphics.MeasureString(m_reportTitle, fnt)
        e.Graphics.DrawString(m_reportTitle, fnt, Brushes.Black, m_paperWidth / 2 - ts.Width / 2, 125)
        End Using

        ''*************End Report Name
    End Sub
End Class
