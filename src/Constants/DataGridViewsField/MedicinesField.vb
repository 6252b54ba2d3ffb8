' Two grid header texts; USED_FOR contains a space, unlike the table field value "usedFor".
Namespace Constants.DataGridViewsField
Public Class MedicinesField
    Public Const NAME As String = "Name"
    Public Const USED_FOR As String = "Used For"
End Class
End Namespace
