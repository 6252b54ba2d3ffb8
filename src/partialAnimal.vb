' Holds one animal record's fields as plain strings, in two import shapes: PetfinderImport and
' RescueGroupImport. Neither class parses or checks anything, so each value keeps whatever text
' was assigned to it. The second shape adds color, pattern, coat length and a fourth photo. It
' also gives Status and Internal starting values, while every other property in both classes
' starts as Nothing.
Partial Public Class PetfinderImport

#Region "Properties"
	Public Property ID As String
	Public Property Internal As String
	Public Property AnimalName As String
	Public Property PrimaryBreed As String
	Public Property SecondaryBreed As String
	Public Property Sex As String
	Public Property Size As String
	Public Property Age As String

	Public Property Desc As String

	Public Property Type As String
	Public Property Status As String
	Public Property Shots As String
	Public Property Altered As String
	Public Property NoDogs As String
	Public Property NoCats As String
	Public Property NoKids As String
	Public Property Housetrained As String
	Public Property Declawed As String
	Public Property specialNeeds As String
	Public Property Mix As String
	Public Property Photo1 As String
	Public Property Photo2 As String
	Public Property Photo3 As String
#End Region
End Class

Partial Public Class RescueGroupImport
#Region "Properties"
	Public Property ID As String
	''' <summary>
	''' The initializer runs at construction, so a new record carries "A" until Status is set to
	''' something else.
	''' </summary>
	Public Property Status As String = "A"
	''' <summary>
	''' Starts as an empty string rather than Nothing, so reading it before assignment never yields
	''' a null reference.
	''' </summary>
	Public Property Internal As String = String.Empty
	Public Property AnimalName As String
	Public Property Type As String
	Public Property PrimaryBreed As String
	Public Property SecondaryBreed As String
	Public Property Mix As String
	Public Property Sex As String

	Public Property OKDogs As String
	Public Property OKCats As String
	Public Property OKKids As String
	Public Property Declawed As String
	Public Property Housetrained As String

	Public Property Age As String
	Public Property specialNeeds As String
	Public Property Altered As String
	Public Property Size As String
	Public Property Shots As String
	Public Property Color As String
	Public Property Pattern As String
	Public Property CoatLength As String

	Public Property Desc As String

	Public Property Photo1 As String
	Public Property Photo2 As String
	Public Property Photo3 As String
	Public Property Photo4 As String
#End Region

End Class
