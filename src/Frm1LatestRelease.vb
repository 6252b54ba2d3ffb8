''' <summary>
''' Shows the latest-release screen. On load it sets the title, then copies the shared `g_` values
''' (`g_message`, `g_requestingForm`) into this form. It also sets the icon and caption and hands
''' layout to the common helpers. Key presses go to the shared `frmKeyDown` handler, with `BtnClose`
''' as the only button supplied. The link label opens a web page.
''' </summary>
Public Class Frm1LatestRelease

    Dim m_requestingForm As String = String.Empty

    Private Sub Frm1LatestRelease_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Latest Release"
            Call SetFormCommonCode()

            lblYourRelease.Text = "Your release is in the upper left corner of this screen"
        Catch ex As Exception
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub SetFormCommonCode()
        g_formWidth = Me.Width
        m_requestingForm = g_requestingForm
        lblMessage.Text = g_message

        Dim myIcon As Icon = New Icon(My.Resources.myIcon)
        Me.Icon = myIcon
        ' Drops the first four characters of the form name, so `Frm1LatestRelease` becomes
        ' `LatestRelease`. A name shorter than four characters throws, and `Load`'s `Catch`
        ' reports it.
        Dim windowName As String = Me.Name.Remove(0, 4)
        Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + windowName

        CommonControlLocationOne(lblTitle, lblMessage, Me)
        Call setControlsOne(Me)
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call frmKeyDown(e, Me, BtnClose, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        lblMessage.Text = String.Empty
        ' Clears the shared `g_message` too, since `SetFormCommonCode` copies it into `lblMessage`
        ' on load.
        g_message = String.Empty

        MessageBox.Show("Document not complete yet")
    End Sub

    Private Sub lnklblText_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblText.LinkClicked
        Process.Start("https://www.vendor-site.example/get-the-latest-release/")
    End Sub

End Class
