' Holds the three string codes for an add, edit or delete action.
Namespace Constants
Public Class ActionMode
    Public Const AM_ADD_NEW As String = "addNew"
    Public Const AM_EDIT As String = "edit"
    Public Const AM_DELETE As String = "delete"
End Class
End Namespace
