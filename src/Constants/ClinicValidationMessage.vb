' Fixed error texts for choosing or entering clinics and vets; as Const values they reach other
' assemblies only when those are rebuilt.
Namespace Constants
Public Class ClinicValidationMessage
    Public Const CVM_ERROR_YOU_MUST_ENTER_THE_CLINIC_NAME As String = "You must enter the clinic name"
    Public Const CVM_ERROR_PLEASE_SELECT_A_CLINIC As String = "Please select a clinic"
    Public Const CVM_ERROR_YOU_MUST_FIRST_ADD_A_CLINIC As String = "You must first add a clinic"
    Public Const CVM_ERROR_PLEASE_SELECT_A_VET As String = "Please select a vet"
    Public Const CVM_ERROR_PLEASE_SELECT_A_CLINIC_AND_VET As String = "Please select a clinic and vet"
End Class
End Namespace
