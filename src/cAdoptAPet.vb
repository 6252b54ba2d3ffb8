''' <summary>
''' Declares a shared Validations routine whose body is empty, so calling it changes nothing.
''' </summary>
Public Class cAdoptAPet
    Public Shared Sub Validations()

    End Sub


End Class
