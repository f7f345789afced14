Option Strict On

Imports System.Collections
Imports System.Exception
Imports SolneZa
Imports SolneZa.Interfaces.File.Actions
Imports SolneZa.SDK.Objects


Namespace VirtualFileSystem

    ''' <summary>
    ''' Contains a list of VirtualDirectory objects.
    ''' </summary>
    Public Class VirtualDirectories
        Inherits ArrayList

        Public Overrides Function Add(value As Object) As Integer
            ' Only VirtualDirectory items may enter, which lets FindVirtualDirectoryByName cast
            ' every item in its For Each.
            If Not TypeOf value Is VirtualDirectory Then Throw New Exception(value.[GetType]().ToString() & " cannot be added to the VirtualDirectories collections. Only VirtualDirectory objects can be added.")

            Return MyBase.Add(value)
        End Function


        ''' <summary>
        ''' Adds a VirtualDirectory object to the collection.
        ''' </summary>
        ''' <param name="operatingSystem">The Operating System reference</param>
        ''' <param name="physicalPath">The physical path to the directory</param>
        ''' <param name="defaultPermissions">The default permission of the directory.</param>
        ''' <param name="virtualDirectoryName">The name of the virtual directory.</param>
        ''' <param name="attributes">Any custom to attach to the directory.</param>
        ''' <returns>The index into the collection where the item was added</returns>
        Public Overloads Function Add(operatingSystem As Objects.OperatingSystem, physicalPath As String, realPhyicalPath As String, defaultPermissions As Permission, virtualDirectoryName As String, relativeExecutable As String, attributes As Database.XmlField, disableSymlinkCheck As Boolean) As Integer
            ' Store the virtual directory name
            Dim originalVirtualDirectoryName As String = virtualDirectoryName

            ' Set the name of the virtual directory that we'll look for
            Dim virtualDirectoryInc As Integer = 1

            ' Look for an existing virtual directory with the same name.
            While FindVirtualDirectoryByName(virtualDirectoryName) IsNot Nothing
                ' Increase the incrementor
                virtualDirectoryName = originalVirtualDirectoryName & " (" & virtualDirectoryInc & ")"
                ' The suffix is always built from the original name: if "Data" and "Data (1)"
                ' exist, the new directory becomes "Data (2)".
                virtualDirectoryInc += 1
            End While

            ' Create the virtual directory object
            Dim newDirectory As New VirtualDirectory(operatingSystem, physicalPath, defaultPermissions, virtualDirectoryName)
            ' The security settings are filled in before the directory joins the collection, so it
            ' is never listed without them.
            newDirectory._virtualDirectorySecurity.Attributes = attributes
            newDirectory._virtualDirectorySecurity.RealPhysicalPath = realPhyicalPath
            newDirectory._virtualDirectorySecurity.RelativeExecutable = relativeExecutable
            newDirectory._virtualDirectorySecurityAvailable = True
            newDirectory._virtualDirectorySecurity.DisableSymlinkCheck = disableSymlinkCheck

            ' Add the virtual directory object to the collectuion.
            Return Add(CObj(newDirectory))
        End Function


        ''' <summary>
        ''' Returns the first directory whose name matches, or Nothing when none does, including on
        ''' an empty collection.
        ''' </summary>
        Public Function FindVirtualDirectoryByName(ByVal virtualDirectoryName As String) As VirtualDirectory
            ' Look for an existing virtual directory with the same name.
            For Each directory As VirtualDirectory In Me
                ' Ordinal, case-insensitive match, so "data" counts as a duplicate of "Data" when
                ' Add picks a unique name.
                If directory.VirtualDirectoryName.Equals(virtualDirectoryName, StringComparison.OrdinalIgnoreCase) Then
                    Return directory
                End If
            Next

            Return Nothing
        End Function

    End Class

End Namespace
