' Picks whether a server browser works on directories or on files.
Namespace FileSystemBrowser

    Public Enum ServerBrowserMode
        Directory = 0
        File = 1
    End Enum

End Namespace
