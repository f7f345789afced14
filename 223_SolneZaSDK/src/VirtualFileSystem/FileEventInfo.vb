' Describes one file event: where it came from, which file or files it covers, and what happened
' to them. The three constructors cover a single file with an action, a rename, and a batch of
' files sharing one action.
Imports SolneZa.Interfaces
Imports SolneZa.SDK.Objects


Namespace VirtualFileSystem

    <Serializable()>
    Public Structure FileEventInfo
        Public FileEventSource As String
        Public Source As String
        Public SourceId As String
        Public Filenames As List(Of String)
        Public NewFileName As String
        Public Action As FileAction

        Sub New(fileEventSource As String, source As String, sourceId As String, fileName As String, action As FileAction)
            Me.FileEventSource = fileEventSource
            Me.Source = source
            Me.SourceId = sourceId
            ' Wraps the single name in a new one-item list so readers can handle Filenames the
            ' same way as in the batch case.
            Me.Filenames = New List(Of String)
            Me.Filenames.Add(fileName)
            Me.Action = action
        End Sub

        Sub New(fileEventSource As String, source As String, sourceId As String, fileName As String, newFileName As String)
            Me.FileEventSource = fileEventSource
            Me.Source = source
            Me.SourceId = sourceId
            Me.Filenames = New List(Of String)
            Me.Filenames.Add(fileName)
            ' NewFileName is set only by this constructor, and Action is fixed to Renamed.
            Me.NewFileName = newFileName
            Me.Action = FileAction.Renamed
        End Sub

        Sub New(fileEventSource As String, source As String, sourceId As String, fileNames As List(Of String), action As FileAction)
            Me.FileEventSource = fileEventSource
            Me.Source = source
            Me.SourceId = sourceId
            ' Keeps the caller's list reference rather than copying it, so later changes to that
            ' list show through here.
            Me.Filenames = fileNames
            Me.Action = action
        End Sub
    End Structure
End Namespace
