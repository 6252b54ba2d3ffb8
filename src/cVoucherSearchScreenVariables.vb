''' <summary>
''' Shared fields holding the voucher search screen's text inputs, such as voucher number, pet,
''' owner name, clinic, check number and notes. One copy is shared by all callers.
''' </summary>
Public Class cVoucherSearchScreenVariables
    Public Shared active As Boolean = False
    Public Shared voucherNoText As String = String.Empty
    Public Shared petsNameText As String = String.Empty
    Public Shared animalText As String = String.Empty
    Public Shared genderText As String = String.Empty
    Public Shared lastNameText As String = String.Empty
    Public Shared firstNameText As String = String.Empty
    Public Shared clinicText As String = String.Empty
    Public Shared checkNoText As String = String.Empty
    Public Shared notesText As String = String.Empty
End Class
