Public Class clsMain
    Sub New()
    End Sub

    ''' <summary>
    ''' No Handles clause, so this runs only when attached with AddHandler.
    ''' </summary>
    Private Sub BtnOption_MouseDown(sender As Object, e As MouseEventArgs)
        xCtlSelect(sender)
    End Sub

End Class
