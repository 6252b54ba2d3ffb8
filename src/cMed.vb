' Extends cPrescription with due date, administration and monthly fields. Dates start at 1 January
' 1900, and monthlyMed is an auto-property.
Imports System.Data.DataRow

Public Class cMed
    Inherits cPrescription

    Public prescriptionRecordNo As Long = 0       '-- No is next available index in cMed.prescriptionAdministered
    Public dueDate As Date = New Date(1900, 1, 1)
    Public administered As Boolean = False
    Public dateAdministered As Date = CDate("1900-01-01")
    Public administeredBy As String = String.Empty
    Property monthlyMed As Boolean = False

End Class
