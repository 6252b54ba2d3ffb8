' Column name strings for medicine records; ID through ENTERED_BY, and NOTES, have the same names
' and values as in UsersTableField.
Namespace Constants.EntitiesField
Public Class MedicinesTableField
    Public Const ID As String = "ID"
    Public Const RESCUE_ID As String = "rescueID"
    Public Const RESCUE_ACRONYM As String = "rescueAcronym"
    Public Const DATE_ENTERED As String = "dateEntered"
    Public Const ENTERED_BY As String = "enteredBy"
    Public Const MEDICINE_NAME As String = "medicineName"
    Public Const USED_FOR As String = "usedFor"
    Public Const FORMULATION As String = "formulation"
    Public Const NOTES As String = "notes"
End Class
End Namespace
