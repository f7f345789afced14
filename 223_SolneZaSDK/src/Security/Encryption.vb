Imports System
Imports System.Data
Imports System.Web


Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Security
Namespace Security
Public Class Encryption
	''' <summary>
	''' Created on the first GetSecureKey call and then shared, read-only, by every call that uses
	''' the built-in key.
	''' </summary>
	Private Shared _SecureKey As SecureString
	''' <summary>
	''' Guards the lazy creation of _SecureKey so that concurrent first calls build it only once.
	''' </summary>
	Private Shared _secureKeyLock As New Object
	''' <summary>
	''' Encrypts with the key held in _SecureKey and the fixed IV below, and
	''' DecryptString128Bit(String) reverses it. Key and IV never change, so the same text always
	''' yields the same Base64 output.
	''' </summary>
	Public Shared Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String) As String
		Dim ptrEncryptionKey As IntPtr
		Try
			' The key is copied into an unmanaged BSTR just long enough to derive the key bytes,
			' and the Finally block zeroes and frees it.
			ptrEncryptionKey = Marshal.SecureStringToBSTR(GetSecureKey())
			' URL-encoding turns the text into plain ASCII characters, so the ASCII conversion
			' below loses nothing. Decryption applies UrlDecode as its last step.
			vstrTextToBeEncrypted = UrlEncode(vstrTextToBeEncrypted)
			Dim bytValue() As Byte = Nothing
			Dim bytEncrypted() As Byte = Nothing
			Dim bytKey() As Byte
			' The IV is 16 bytes, which matches the 128-bit block size that RijndaelManaged uses
			' by default. Every decrypt method must use the same bytes.
			Dim bytIV() As Byte = {10, 241, 121, 132, 100, 11, 74, 255, 39, 121, 43, 78, 97, 64, 15, 98}
			Dim cs As CryptoStream = Nothing
			Dim ms As New System.IO.MemoryStream
			vstrTextToBeEncrypted = RemoveUrl(vstrTextToBeEncrypted)
			bytValue = Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)
			' Each key character becomes one ASCII byte, so the key string must be 16, 24 or 32
			' characters long for Rijndael to accept it.
			bytKey = Encoding.ASCII.GetBytes(Marshal.PtrToStringBSTR(ptrEncryptionKey).ToCharArray)
			Dim objAlg As New RijndaelManaged
			Try
				' The default mode and padding are CBC with PKCS7, so the ciphertext is the text
				' length rounded up to the next multiple of 16. For example, 20 bytes give 32
				' cipher bytes, which is a 44-character Base64 string.
				cs = New CryptoStream(ms, objAlg.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

				cs.Write(bytValue, 0, bytValue.Length)
				' FlushFinalBlock writes the padded last block; calling ms.ToArray before it would
				' miss that block.
				cs.FlushFinalBlock()
				bytEncrypted = ms.ToArray

				ms.Close()
				cs.Close()
			Catch
			End Try

			Return Convert.ToBase64String(bytEncrypted)
		Finally
			Marshal.ZeroFreeBSTR(ptrEncryptionKey)
		End Try
	End Function
	''' <summary>
	''' Reverses EncryptString128Bit(String) with the same built-in key and IV. Input that is not
	''' Base64 makes FromBase64String throw, and errors from the decryptor are rethrown.
	''' </summary>
	Public Shared Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String) As String
		Dim ptrEncryptionKey As IntPtr
		Try
			ptrEncryptionKey = Marshal.SecureStringToBSTR(GetSecureKey())
			Dim bytDataToBeDecrypted() As Byte
			Dim bytTemp() As Byte
			Dim bytIV() As Byte = {10, 241, 121, 132, 100, 11, 74, 255, 39, 121, 43, 78, 97, 64, 15, 98}
			Dim objRijndaelManaged As New RijndaelManaged
			bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
			Dim bytKey() As Byte
			bytKey = Encoding.ASCII.GetBytes(Marshal.PtrToStringBSTR(ptrEncryptionKey).ToCharArray)
			Dim bytDecryptedData() As Byte
			' ReDim sets the upper bound, so the buffer holds Length + 1 bytes. The plaintext is
			' never longer than the ciphertext, so it fits and the unused tail stays zero. For
			' example, 32 cipher bytes give a 33-byte buffer with 20 bytes filled for a
			' 20-character text.
			ReDim bytTemp(bytDataToBeDecrypted.Length)
			Dim objMemoryStream As New System.IO.MemoryStream(bytDataToBeDecrypted)
			Try
				Dim objCryptoStream As New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)
				objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
				objMemoryStream.Close()
				objCryptoStream.Close()
			Catch
				Throw
			End Try
			bytDecryptedData = bytTemp
			' Platform names of the Windows family contain "win" once lowercased (for example
			' Win32NT). There the bytes are read as ASCII; elsewhere Encoding.Default is used.
			If Environment.OSVersion.Platform.ToString.ToLower.IndexOf("win") <> -1 Then
				' RemoveUrl drops the zero bytes left at the end of the buffer before UrlDecode
				' restores the original text.
				DecryptString128Bit = UrlDecode(RemoveUrl((Encoding.ASCII.GetString(bytDecryptedData))))
			Else
				DecryptString128Bit = UrlDecode(RemoveUrl((Encoding.Default.GetString(bytDecryptedData))))
			End If
		Finally
			Marshal.ZeroFreeBSTR(ptrEncryptionKey)
		End Try
	End Function

	''' <summary>
	''' Variant with a caller-supplied key. Nothing becomes empty, and the key is cut or
	''' space-padded to exactly 32 characters, which gives a 256-bit key; for example, "abc" becomes
	''' "abc" followed by 29 spaces. DecryptString128Bit(String, String) needs the same key string
	''' to reverse it.
	''' </summary>
	Public Shared Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, encryptionKey As String) As String
		If encryptionKey Is Nothing Then encryptionKey = String.Empty
		vstrTextToBeEncrypted = UrlEncode(vstrTextToBeEncrypted)
		Dim bytValue() As Byte = Nothing
		Dim bytKey() As Byte
		Dim bytEncrypted() As Byte = Nothing
		Dim bytIV() As Byte = {10, 241, 121, 132, 100, 11, 74, 255, 39, 121, 43, 78, 97, 64, 15, 98}

		Dim lLength As Integer
		Dim lTmp As Integer
		Dim lPadding As Integer
		Dim ms As New MemoryStream
		Dim cs As CryptoStream
		vstrTextToBeEncrypted = RemoveUrl(vstrTextToBeEncrypted)
			bytValue = Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)
			lLength = Len(encryptionKey)
			' Add padding space to symmetric key if needed to make it exactly 32 characters
			If lLength >= 32 Then
				encryptionKey = Left(encryptionKey, 32)
			Else
				lTmp = Len(encryptionKey)
				lPadding = 32 - lTmp
				encryptionKey = encryptionKey & StrDup(lPadding, Chr(32))
			End If
			' Characters outside ASCII become "?" here, so keys that differ only in such
			' characters produce the same key bytes.
			bytKey = Encoding.ASCII.GetBytes(encryptionKey.ToCharArray)
			Dim objAlg As New RijndaelManaged
			Try
				cs = New CryptoStream(ms, objAlg.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
				cs.Write(bytValue, 0, bytValue.Length)
				cs.FlushFinalBlock()
				bytEncrypted = ms.ToArray
				ms.Close()
				cs.Close()
			Catch
			End Try
			Return Convert.ToBase64String(bytEncrypted)

	End Function
	''' <summary>
	''' Mirrors the two-argument encrypt: it uses the same 32-character key normalization and the
	''' fixed IV. Len(Nothing) is 0, so a Nothing key is padded to 32 spaces just as it is there.
	''' </summary>
	Public Shared Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, encryptionKey As String) As String
		Dim bytDataToBeDecrypted() As Byte
		Dim bytDecryptedData() As Byte
		Dim objRijndaelManaged As New RijndaelManaged
		Dim bytTemp() As Byte
		Dim bytIV() As Byte = {10, 241, 121, 132, 100, 11, 74, 255, 39, 121, 43, 78, 97, 64, 15, 98}
		bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
		Dim lLength As Integer
		Dim lTmp As Integer
		Dim lPadding As Integer
		Dim objMemoryStream As MemoryStream
		Dim bytKey() As Byte

		lLength = Len(encryptionKey)
		' Add padding space to symmetric key if needed to make it exactly 32 characters
		If lLength >= 32 Then
			encryptionKey = Left(encryptionKey, 32)
		Else
			lTmp = Len(encryptionKey)
			lPadding = 32 - lTmp
			encryptionKey = encryptionKey & StrDup(lPadding, Chr(32))
		End If
		bytKey = Encoding.ASCII.GetBytes(encryptionKey.ToCharArray)
		' The buffer holds Length + 1 bytes, as in the one-argument decrypt, and its zero tail is
		' removed by RemoveUrl below.
		ReDim bytTemp(bytDataToBeDecrypted.Length)

		objMemoryStream = New MemoryStream(bytDataToBeDecrypted)
		Try
			Dim objCryptoStream As New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)
			objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
			objMemoryStream.Close()
			objCryptoStream.Close()
		Catch
			Throw
		End Try
		bytDecryptedData = bytTemp

		If Environment.OSVersion.Platform.ToString.ToLower.IndexOf("win") <> - 1 Then
			DecryptString128Bit = UrlDecode(RemoveUrl(Encoding.ASCII.GetString(bytDecryptedData)))
		Else
			DecryptString128Bit = UrlDecode(RemoveUrl(Encoding.Default.GetString(bytDecryptedData)))
		End If
	End Function
	''' <summary>
	''' Removes NUL characters, using Replace when not on Windows. On Windows it searches the
	''' unchanged input s from the 1-based position i and cuts that position out of sTmp. Because i
	''' does not advance, a trailing run loses one character per pass until i passes the end of
	''' sTmp; for example, "ab" plus two NULs gives i = 3 twice and then returns "ab".
	''' </summary>
	Private Shared Function RemoveUrl(ByVal s As String) As String
		Dim sTmp As String
		Dim i As Integer
		i = 1
		sTmp = s
		If Environment.OSVersion.Platform.ToString.ToLower.IndexOf("win") = -1 Then
			RemoveUrl = s.Replace(Chr(0), String.Empty)
		Else
			While i > 0
				i = InStr(i, s, Chr(0))
				If i > 0 Then
					sTmp = Left(sTmp, i - 1) & Right(sTmp, Len(sTmp) - i)
				End If
				If i > sTmp.Length Then
					Exit While
				End If
			End While
			RemoveUrl = sTmp
		End If
    End Function

    Private Shared Function ToByte(ByVal input As Stream) As Byte()
		input.Position = 0
		Dim binReader As New BinaryReader(input)
		Dim bin As Byte() = binReader.ReadBytes(input.Length)
		binReader.Close()
		Return bin
	End Function
    ''' <summary>
    ''' Builds the read-only key under the lock on the first call and returns that same instance
    ''' afterwards. Callers must not dispose it, because every later call receives it.
    ''' </summary>
    Private Shared Function GetSecureKey() As SecureString
        SyncLock _secureKeyLock
            If _SecureKey Is Nothing Then
                Dim ss As New SecureString
                For Each _char As Char In "REPLACE_WITH_32_CHAR_SECRET_KEY!"
                    ss.AppendChar(_char)
                Next
                ss.MakeReadOnly()
                _SecureKey = ss
            End If
        End SyncLock
        Return _SecureKey
    End Function
End Class
End Namespace
