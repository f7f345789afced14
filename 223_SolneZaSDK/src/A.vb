Imports System.Globalization

''' <summary>
''' Stand-in for the obfuscator's string table of this assembly: the table is not in the source,
''' so each lookup returns its id as invariant text. Nothing is decoded.
''' </summary>
Friend NotInheritable Class A
	Friend Shared Function a(id As Integer) As String
		Return id.ToString(CultureInfo.InvariantCulture)
	End Function
End Class

''' <summary>
''' Stand-in for the obfuscator's string lookup used by Objects/User.vb (called as __(id)): returns
''' the id as invariant text. Nothing is decoded.
''' </summary>
Friend Module HiddenStrings
	Friend Function __(id As Integer) As String
		Return id.ToString(CultureInfo.InvariantCulture)
	End Function
End Module

''' <summary>
''' Stand-in for the obfuscator's encrypted string literals (Crypto.Decrypt("…")): the key is not in
''' the source, so the hidden text is returned as it stands. Nothing is decrypted.
''' </summary>
Friend NotInheritable Class Crypto
	Friend Shared Function Decrypt(hidden As String) As String
		Return hidden
	End Function
End Class
