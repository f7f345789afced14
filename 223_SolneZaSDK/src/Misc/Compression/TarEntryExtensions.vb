Imports ICSharpCode.SharpZipLib.Tar

Namespace Misc.Compression
	Public Module TarEntryExtensions

		''' <summary>
		''' Treats an entry as a symbolic link when its header type flag is the symlink flag, and
		''' also when the entry name is empty.
		''' </summary>
		<System.Runtime.CompilerServices.Extension()>
		Public Function IsSymlink(entry As TarEntry) As Boolean
			If entry.TarHeader IsNot Nothing AndAlso entry.TarHeader.TypeFlag = TarHeader.LF_SYMLINK Then Return True
			If String.IsNullOrEmpty(entry.Name) Then Return True 'root directory

			Return False
		End Function

	End Module
End Namespace
