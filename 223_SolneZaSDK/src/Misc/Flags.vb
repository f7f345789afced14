' Tests whether every bit of a mask is set in a flag value.
Namespace Misc
	Public Class Flags

		Public Shared Function ContainsFlag(flags As Long, flag As Long) As Boolean
			Return (flags And flag) = flag
		End Function

	End Class
End Namespace
