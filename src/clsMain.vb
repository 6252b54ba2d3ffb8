Public Class clsMain
    Sub New()
    End Sub

    ''' <summary>
    ''' No Handles clause, so this runs only when attached with AddHandler.
    ''' </summary>
    Private Sub BtnOption_MouseDown(sender As Object, e As MouseEventArgs)
        xCtlSelect(sender)
    End Sub

    ''' <summary>
    ''' Gives the control that was pressed the focus.
    ''' </summary>
    Private Sub xCtlSelect(sender As Object)
        CType(sender, Control).Select()
    End Sub

End Class
