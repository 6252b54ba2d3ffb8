''' <summary>
''' Holds one donation row: the donor's names, amount and flags. A missing donationDate stays
''' Nothing.
''' </summary>
Public Class cRecordsforDonationsCheckBox


    Public Property ID As Integer

    Public Property personID As Integer

    Public Property donationDate As Date?

    Public Property lastName As String

    Public Property firstName As String

    Public Property electronic As Boolean

    Public Property inKind As Boolean

    Public Property amount As Decimal

    Public Property notes As String


End Class
