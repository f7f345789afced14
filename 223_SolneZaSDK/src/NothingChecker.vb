''' <summary>
''' Tests whether a value is Nothing.
''' </summary>
Friend NotInheritable Class NothingChecker

	''' <summary>
	''' The result is a boxed Boolean, so callers must cast or compare it.
	''' </summary>
	Public Function Check(value As Object) As Object
		Return IsNothing(value)
	End Function

End Class
