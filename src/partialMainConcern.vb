' Defines two report row shapes: a per-animal record whose dates may be absent, and a per-person
' donor total.
Imports System.Data.Common

Partial Public Class mcReportinfo
	''' <summary>
	''' Integer identifier that reads 0 until it is assigned.
	''' </summary>
	Public Property animalID As Integer
	Public Property otherIDNo As String
	Public Property animalName As String
	Public Property animal As String
	Public Property breed As String
	Public Property color As String
	''' <summary>
	''' Nullable, like the milestone and intake dates, so an unknown date is Nothing instead of
	''' Date's default value.
	''' </summary>
	Public Property dateOfBirth As Date?
	Public Property actualBirthDate As Boolean
	Public Property gender As String
	Public Property description As String
	Public Property howAcquired As String
	Public Property otherRescue As String
	Public Property otherRescueIDNo As String
	Public Property milestoneDate As Date?
	Public Property milestoneType As String
	Public Property notes As String
	Public Property whereFound As String
	Public Property problem As String
	Public Property dateOfIntake As Date?


End Class

Partial Public Class mcTopDonorsByAmount
	Public Property personID As Integer
	Public Property lastName As String
	Public Property firstName As String
	Public Property amount As Double
	Public Property email As String
	Public Property mailList As Boolean
	Public Property notes As String
End Class
