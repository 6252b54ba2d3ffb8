''' <summary>
''' Shown, instead of a voucher screen, when the spay/neuter voucher records could not be read.
''' </summary>
Public Class Frm1VoucherExplainer

    ''' <summary>
    ''' Sets up its own title, icon and caption, and always shows the same fixed text. A setup error
    ''' only raises a message box.
    ''' </summary>
    Private Sub Frm1VoucherExplainer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblTitle.Text = "Spay/Neuter Vouchers"
            g_formWidth = Me.Width

            Dim myIcon As Icon = New Icon(My.Resources.myIcon)
            Me.Icon = myIcon
            ' Remove(0, 4) turns "Frm1VoucherExplainer" into "VoucherExplainer" for the caption.
            Me.Text = My.Resources.myAppName + " - " + My.Resources.myAppVersion + " - " + Me.Name.Remove(0, 4)

            lblText.Text = "The spay/neuter voucher records could not be read." & vbNewLine &
                           "Please try again later; if this keeps happening, contact your administrator."
            lblMessage.Text = String.Empty
            CommonControlLocationOne(lblTitle, lblMessage, Me)
            setControlsOne(Me)
        Catch ex As Exception
            MessageBox.Show("Error occurred during form loading")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
