' Collects the user-facing error texts for animal entry and selection as shared string constants,
' so every screen that reports the same problem can show the same wording. Each member is a Const,
' so it is implicitly Shared and is read through the class name with no instance. Its text is also
' copied into any code compiled against it, so changing a message needs that code rebuilt. Each
' name repeats its text in upper case after an AVM_ERROR_ prefix.
Namespace Constants
Public Class AnimalsValidationMessage

    Public Const AVM_ERROR_PLEASE_SELECT_THE_KIND_OF_ANIMAL As String = "Please select the kind of animal"
    Public Const AVM_ERROR_NAME_IS_REQUIRED As String = "Name is required"
    Public Const AVM_ERROR_BREED_IS_REQUIRED As String = "Breed/Species is required"
    Public Const AVM_ERROR_PLEASE_SELECT_THE_GENDER_OF_THE_ANIMAL As String = "Please select the gender of the animal"
    Public Const AVM_ERROR_BIRTHDATE_IS_REQUIRED As String = "Birthdate is required"
    ''' <summary>
    ''' The birth date texts separate a date that cannot be read from one later than today, so each
    ''' case can be reported on its own.
    ''' </summary>
    Public Const AVM_ERROR_INVALID_BIRTH_DATE As String = "Invalid birth date"
    Public Const AVM_ERROR_BIRTH_DATE_CANNOT_BE_IN_THE_FUTURE As String = "Birth date cannot be in the future"
    Public Const AVM_ERROR_DATE_OF_INTAKE_IS_REQUIRED As String = "Date of Intake is required"
    Public Const AVM_ERROR_INVALID_DATE_OF_INTAKE As String = "Invalid Date of Intake"
    ''' <summary>
    ''' Unlike its neighbours, this text starts with a space, and any code that compares or measures
    ''' message text sees that space as part of the value.
    ''' </summary>
    Public Const AVM_ERROR_DATE_OF_INTAKE_CANNOT_BE_IN_THE_FUTURE As String = " Date of Intake cannot be in the future"
    ''' <summary>
    ''' Text for an intake date earlier than the birth date, for example an intake on the 9th for an
    ''' animal born on the 10th.
    ''' </summary>
    Public Const AVM_ERROR_DATE_OF_INTAKE_CANNOT_BE_BEFORE_BIRTH_DATE As String = "Date of Intake cannot be before birth date"
    Public Const AVM_ERROR_YOU_MUST_INDICATE_HOW_ACQUIRED As String = "You must indicate how acquired"
    Public Const AVM_ERROR_YOU_MUST_INDICATE_WHICH_OTHER_RESCUE_ANIMAL_CONTROL As String = "You must indicate which other rescue/animal control"
    Public Const AVM_ERROR_OTHER_RESCUE_ANIMAL_CONTROL_ID_NUMBER_IS_NOT_APPLICABLE As String = "Other Rescue/Animal Control ID number is not applicable"
    ''' <summary>
    ''' The fee and amount texts here match CVM_ERROR_FEE_IS_NOT_NUMERIC and
    ''' CVM_ERROR_AMOUNT_IS_NOT_NUMERIC word for word, but they are separate constants, so editing
    ''' one leaves the other unchanged.
    ''' </summary>
    Public Const AVM_ERROR_FEE_IS_NOT_NUMERIC As String = "Fee is not numeric"
    Public Const AVM_ERROR_AMOUNT_IS_NOT_NUMERIC As String = "Amount is not numeric"
    Public Const AVM_ERROR_NOTES_ARE_REQUIRED As String = "Notes are required"
    Public Const AVM_ERROR_SPECIES_IS_REQUIRED As String = "Species is required"
    Public Const AVM_ERROR_INVALID_STRAND_DATE As String = "Invalid strand date"
    Public Const AVM_ERROR_STRAND_DATE_CANNOT_BE_IN_THE_FUTURE As String = "Strand date cannot be in the future"
    ''' <summary>
    ''' The strand date is bounded on two sides: no later than today and no later than the intake
    ''' date. For example, a turtle stranded on the 4th with intake on the 3rd fits this text.
    ''' </summary>
    Public Const AVM_ERROR_STRAND_DATE_CANNOT_BE_AFTER_THE_INTAKE_DATE As String = "Strand date cannot be after the intake date"
    Public Const AVM_ERROR_YOU_MUST_INDICATE_WHERE_THIS_TURTLE_WAS_FOUND As String = "You must indicate where this turtle was found"
    Public Const AVM_ERROR_LATITUDE_MUST_BE_NUMERIC As String = "Latitude must be numeric"
    Public Const AVM_ERROR_LONGITUDE_MUST_BE_NUMERIC As String = "Longitude must be numeric"
    Public Const AVM_ERROR_YOU_MUST_INDICATE_THE_PRIMARY_PROBLEM As String = "You must indicate the primary problem"
    Public Const AVM_ERROR_MY_STORY_IS_REQUIRED As String = "My story is required"
    Public Const AVM_ERROR_PLEASE_SELECT_AN_ANIMAL As String = "Please select an animal"
    ''' <summary>
    ''' The three selection texts cover no animal chosen, more than one chosen where a single one is
    ''' expected, and animals of different types chosen together.
    ''' </summary>
    Public Const AVM_ERROR_PLEASE_SELECT_ONLY_ONE_ANIMAL As String = "Please select only one animal"
    Public Const AVM_ERROR_YOU_CANNOT_MIX_TYPES_OF_ANIMALS As String = "You cannot mix types of animals"
    Public Const AVM_ERROR_INVALID_ID_NUMBER As String = "Invalid ID Number"
    Public Const AVM_ERROR_YOU_MUST_ENTER_A_NEW_ANIMAL_TYPE As String = "You must enter a new animal type"
    Public Const AVM_ERROR_PLEASE_SELECT_AN_ANIMAL_TYPE_TO_DELETE As String = "Please select an animal type to delete"
    ''' <summary>
    ''' This and the next constant both ask for a gender, with different wording and capitalisation,
    ''' so the one chosen decides the exact text the user sees.
    ''' </summary>
    Public Const AVM_ERROR_YOU_MUST_INDICATE_THE_GENDER As String = "You must indicate the gender"
    Public Const AVM_ERROR_PLEASE_SELECT_A_GENDER As String = "Please Select a Gender"
    Public Const AVM_ERROR_PLEASE_SELECT_AT_LEAST_ONE_ANIMAL As String = "Please select at least one animal"

End Class
End Namespace
