Namespace Security
''' <summary>
''' Result of SecurityConfig.CheckPasswordRules; a default instance has all four flags False.
''' </summary>
Public Structure PasswordCheck
	Public Property PassedLength As Boolean
	Public Property PassedUpperCaseChars As Boolean
	Public Property PassedNumericChars As Boolean
	Public Property PassedNonAlphaNumericChars As Boolean
End Structure
End Namespace
