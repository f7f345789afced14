' Reads RAR archives through the native unrar library and exposes them through IArchiveReader. The
' constructor opens the archive in list mode, walks every header, skips each entry, and caches the
' entries plus their total unpacked size. Later extract and test calls reopen the archive in
' extract mode, walk the headers again, and unpack, test or skip entries. During that walk a
' native callback reports bytes processed through shared counters and raises Progress events.
' Errors from native calls are turned into raised errors only after the open handle has been
' closed. The header layout passed to the library is chosen by platform, because Unix and Windows
' builds lay out wide-character names differently.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml

''' <summary>
''' The native handle in the archive field is open only while ReadFileList, ProcessFiles or
''' listFiles runs; each of them opens, walks and closes the archive itself, so no handle is carried
''' between calls.
''' </summary>
Friend NotInheritable Class RarArchive
    Implements IDisposable, IArchiveReader


#Region "Native Methods"

    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARReadHeader(ByVal hArcData As IntPtr, ByRef headerData As RarHeaderData) As Integer
    End Function

    ''' <summary>
    ''' This overload and the next one bind the same native entry point to two managed layouts;
    ''' ReadHeader2 picks one by platform so the field offsets match the library build.
    ''' </summary>
    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARReadHeaderEx(ByVal hArcData As IntPtr, ByRef headerData As RarHeaderDataEx) As Integer
    End Function

    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARReadHeaderEx(ByVal hArcData As IntPtr, ByRef headerData As RarHeaderDataExMono) As Integer
    End Function

    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RAROpenArchive(ByRef archiveData As RarOpenArchiveData) As IntPtr
    End Function

    ''' <summary>
    ''' Returns the archive handle and writes OpenResult back into the ByRef structure; callers
    ''' check OpenResult rather than the handle.
    ''' </summary>
    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RAROpenArchiveEx(ByRef archiveData As RarOpenArchiveDataEx) As IntPtr
    End Function

    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARCloseArchive(ByVal hArcData As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Each header read must be followed by this call, either to skip, test or unpack, before the
    ''' next RARReadHeaderEx returns the following entry; the loops below rely on that pairing.
    ''' </summary>
    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARProcessFile(ByVal hArcData As IntPtr, ByVal operation As Integer, ByVal destPath As String, ByVal destName As String) As Integer
    End Function

    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RARSetPassword(ByVal hArcData As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal password As String)
    End Sub

    ''' <summary>
    ''' loadInterface calls this first, so a missing library is caught there and recorded as -1
    ''' instead of failing the constructor at this point.
    ''' </summary>
    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function RARGetDllVersion() As Integer
    End Function

    ''' <summary>
    ''' The delegate is marshaled as a function pointer, so the managed delegate must stay reachable
    ''' while the handle is open; each caller ends with GC.KeepAlive for that reason.
    ''' </summary>
    <DllImport("unrar", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RARSetCallback(ByVal hArcData As IntPtr, ByVal callback As UNRARCallback, ByVal userData As Integer)
    End Sub

#End Region

#Region "Member Variables"

    ''' <summary>
    ''' Consulted by listFiles for every permission check; ExtractArchive assigns it just before
    ''' calling ExtractAll.
    ''' </summary>
    Private vdir As SolneZa.SDK.VirtualFileSystem.VirtualDirectory

    ''' <summary>
    ''' When False, listFiles returns False and GetFileListXml returns an empty string after
    ''' logging, instead of rethrowing the exception.
    ''' </summary>
    Private _ThrowOnError As Boolean
    ''' <summary>
    ''' Holds -1 when RARGetDllVersion could not be called.
    ''' </summary>
    Private rarVersion As Integer
    ''' <summary>
    ''' Filled once by ReadFileList with boxed FileEntry values in archive order; later calls read
    ''' it and never reload it.
    ''' </summary>
    Private _Files As Collection
    ''' <summary>
    ''' Set from the open data and the first header during ReadFileList.
    ''' </summary>
    Private _ArchiveComment As RarComment

    Private _ArchiveName As String
    ''' <summary>
    ''' Left empty, no RARSetPassword call is made on open.
    ''' </summary>
    Private _Password As String = String.Empty

    ''' <summary>
    ''' Sum of the Size of every cached entry, computed after the listing in loadInterface.
    ''' </summary>
    Private _UncompressedSize As Long
    Private _CompressedSize As Long

    Private Const ERAR_SUCCESS As Integer = 0
    ''' <summary>
    ''' IntPtr.Zero means no archive is open; RaiseReadError and Dispose test it before closing.
    ''' </summary>
    Private archive As IntPtr = IntPtr.Zero

    ''' <summary>
    ''' Reused for every open; OpenMode is rewritten before each RAROpenArchiveEx, while the comment
    ''' buffer and names are set once in loadInterface.
    ''' </summary>
    Private _ArchiveData As RarOpenArchiveDataEx
    ''' <summary>
    ''' Holds the most recent header only, so RarExtractionDetail must run after a ReadHeader2 and
    ''' before the next one.
    ''' </summary>
    Private _HeaderData As RarHeaderDataExLight = New RarHeaderDataExLight()

    ''' <summary>
    ''' readTrans accumulates the bytes reported by the callback for the current entry, and
    ''' packedTrans holds that entry's unpacked size as the progress total; being Shared, each pair
    ''' is one value for all instances.
    ''' </summary>
    Private Shared readTrans As Long
    Private Shared packedTrans As Long

    ''' <summary>
    ''' Private events are exposed only through the Add/Remove handler methods required by
    ''' IArchiveReader.
    ''' </summary>
    Private Event Progress As IArchiveReader.ExtractFileWithStreamEventHandler
    Private Event FileProcessed As IArchiveReader.ExtractFileEventHandler

    Private disposedValue As Boolean = False

#End Region

#Region "Private Classes/Structures"

    ''' <summary>
    ''' Filled in ReadFileList: Name and NameW from the first header's archive-name fields, the rest
    ''' from the comment fields of the open data.
    ''' </summary>
    Public Structure RarComment
        Public Name As String
        Public NameW As String
        Public CommentData As String
        Public BufferSize As Integer
        Public Size As Integer
        Public State As Integer
    End Structure

    ''' <summary>
    ''' Narrow header layout with fixed 260-character ANSI names, matching the plain RARReadHeader
    ''' signature.
    ''' </summary>
    Private Structure RarHeaderData
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public ArchiveName As String

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public FileName As String
        Public Flags As Integer
        Public PackSize As Integer
        Public UnpSize As Integer
        Public HostOS As Integer
        Public FileCRC As UInteger
        Public FileTime As Integer
        Public UnpVer As Integer
        Public Method As Integer
        Public FileAttr As Integer
        Dim CmtBuf As String
        Public CmtBufSize As Integer
        Public CmtSize As Integer
        Public CmtState As Integer
    End Structure


    '######################################################################
    '#                  MONO Compatibility Mode Section                   #
    '######################################################################
    Private Structure RarHeaderDataExMono
        ''' <summary>
        ''' Char arrays in this structure marshal as one byte each, so this 1024-slot block is the
        ''' narrow name and the byte block after it is the wide name.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=256 * 4)>
        Public ArchiveNameW() As Char

        ''' <summary>
        ''' 4096 bytes here against 2048 in RarHeaderDataEx matches a four-byte wide character on
        ''' Unix versus two bytes on Windows, which is why names decoded from this block contain
        ''' extra NUL characters.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1024 * 4)>
        Public ArchiveNameWData() As Byte

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=256 * 4)>
        Public FileNameW() As Char

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1024 * 4)>
        Public FileNameWData() As Byte
        Public Flags As Integer
        Public PackSize As Integer
        Public PackSizeHigh As Integer
        Public UnpSize As Integer
        Public UnpSizeHigh As Integer
        Public HostOS As Integer
        Public FileCRC As UInteger
        Public FileTime As Integer
        Public UnpVer As Integer
        Public Method As Integer
        Public FileAttr As Integer
        <MarshalAs(UnmanagedType.LPStr)>
        Public CmtBuf As [String]
        Public CmtBufSize As Integer
        Public CmtSize As Integer
        Public CmtState As Integer

        ''' <summary>
        ''' Padding required by the native structure so the library can write past the named fields
        ''' without overrunning the managed copy.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1024)>
        Public Reserved() As Integer

        ''' <summary>
        ''' Allocates the array fields so the structure has non-Nothing arrays before it is
        ''' marshaled.
        ''' </summary>
        Public Sub Initialize()
            ArchiveNameW = New [Char](1024) {}
            ArchiveNameWData = New [Byte](4096) {}
            FileNameW = New [Char](1024) {}
            FileNameWData = New [Byte](4096) {}
            Reserved = New Integer(1024) {}
        End Sub
    End Structure

    '######################################################################
    '#                 WINDOWS OS Compatibility Mode Section              #
    '######################################################################


    Private Structure RarHeaderDataEx
        ''' <summary>
        ''' Windows layout: a 1024-byte narrow name followed by 2048 bytes holding 1024 two-byte
        ''' wide characters.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=512 * 2)>
        Public ArchiveName() As Char

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2048)>
        Public ArchiveNameData() As Byte

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=512 * 2)>
        Public FileName() As Char

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2048)>
        Public FileNameData() As Byte
        Public Flags As Integer
        Public PackSize As Integer
        Public PackSizeHigh As Integer
        Public UnpSize As Integer
        Public UnpSizeHigh As Integer
        Public HostOS As Integer
        Public FileCRC As UInteger
        Public FileTime As Integer
        Public UnpVer As Integer
        Public Method As Integer
        Public FileAttr As Integer
        <MarshalAs(UnmanagedType.LPStr)>
        Public CmtBuf As [String]
        Public CmtBufSize As Integer
        Public CmtSize As Integer
        Public CmtState As Integer

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1024)>
        Public Reserved() As Integer

        Public Sub Initialize()
            ArchiveName = New [Char](1024) {}
            ArchiveNameData = New [Byte](2048) {}
            FileName = New [Char](1024) {}
            FileNameData = New [Byte](2048) {}
            Reserved = New Integer(1024) {}
        End Sub
    End Structure

    ''' <summary>
    ''' Managed copy of one header. Name comes from the narrow name block; aName is the wide block
    ''' decoded as UTF-16 and still carries its NUL padding, which listFiles and GetFileListXml cut
    ''' off.
    ''' </summary>
    Public Structure FileEntry
        Public Name As String
        Public aName As String
        Public Flags As Integer
        Public CompressedSize As Long
        Public Size As Long
        Public OSType As Integer
        Public FileCRC As UInteger
        Public FileTime As Integer
        Public UnpVer As Integer
        Public Method As Integer
        Public Attributes As Integer
    End Structure

    ''' <summary>
    ''' Wraps both header layouts behind one set of accessors; the platform is read once at
    ''' construction, and anything other than Unix uses the Windows layout.
    ''' </summary>
    Private NotInheritable Class RarHeaderDataExLight
        Private ReadOnly _PlatformID As PlatformID
        Private _RarHeaderDataEx As RarHeaderDataEx
        Private _RarHeaderDataExMono As RarHeaderDataExMono

        ''' <summary>
        ''' Capturing the platform here keeps every accessor on the same layout that ReadHeader2
        ''' stored, as long as both see the same platform value.
        ''' </summary>
        Public Sub New()
            _PlatformID = Environment.OSVersion.Platform
        End Sub

        Public Function GetStruct() As RarHeaderDataEx
            Return _RarHeaderDataEx
        End Function

        Public Sub SetStruct(ByVal WRarHeaderDataEx As RarHeaderDataEx)
            _RarHeaderDataEx = WRarHeaderDataEx
        End Sub

        Public Function GetStructMono() As RarHeaderDataExMono
            Return _RarHeaderDataExMono
        End Function

        Public Sub SetStructMono(ByVal WRarHeaderDataEx As RarHeaderDataExMono)
            _RarHeaderDataExMono = WRarHeaderDataEx
        End Sub

        ''' <summary>
        ''' Accessors from here on return or replace the field in whichever structure matches the
        ''' captured platform; the other structure is never touched.
        ''' </summary>
        Public Function GetArchiveName() As Char()
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.ArchiveName
            Else
                Return _RarHeaderDataExMono.ArchiveNameW
            End If
        End Function

        Public Sub SetArchiveName(ByVal value As Char())
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.ArchiveName = value
            Else
                _RarHeaderDataExMono.ArchiveNameW = value
            End If
        End Sub

        Public Function GetArchiveNameData() As Byte()
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.ArchiveNameData
            Else
                Return _RarHeaderDataExMono.ArchiveNameWData
            End If
        End Function

        Public Sub SetArchiveNameData(ByVal value As Byte())
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.ArchiveNameData = value
            Else
                _RarHeaderDataExMono.ArchiveNameWData = value
            End If
        End Sub

        Public Function GetFileName() As Char()
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.FileName
            Else
                Return _RarHeaderDataExMono.FileNameW
            End If
        End Function

        Public Sub SetFileName(ByVal value As Char())
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.FileName = value
            Else
                _RarHeaderDataExMono.FileNameW = value
            End If
        End Sub

        Public Function GetFileNameData() As Byte()
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.FileNameData
            Else
                Return _RarHeaderDataExMono.FileNameWData
            End If
        End Function

        Public Sub SetFileNameData(ByVal value As Byte())
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.FileNameData = value
            Else
                _RarHeaderDataExMono.FileNameWData = value
            End If
        End Sub

        Public Function GetFlags() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.Flags
            Else
                Return _RarHeaderDataExMono.Flags
            End If
        End Function

        Public Sub SetFlags(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.Flags = value
            Else
                _RarHeaderDataExMono.Flags = value
            End If
        End Sub

        Public Function GetPackSize() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.PackSize
            Else
                Return _RarHeaderDataExMono.PackSize
            End If
        End Function

        Public Sub SetPackSize(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.PackSize = value
            Else
                _RarHeaderDataExMono.PackSize = value
            End If
        End Sub

        Public Function GetPackSizeHigh() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.PackSizeHigh
            Else
                Return _RarHeaderDataExMono.PackSizeHigh
            End If
        End Function

        Public Sub SetPackSizeHigh(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.PackSizeHigh = value
            Else
                _RarHeaderDataExMono.PackSizeHigh = value
            End If
        End Sub

        Public Function GetUnpSize() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.UnpSize
            Else
                Return _RarHeaderDataExMono.UnpSize
            End If
        End Function

        Public Sub SetUnpSize(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.UnpSize = value
            Else
                _RarHeaderDataExMono.UnpSize = value
            End If
        End Sub

        Public Function GetUnpSizeHigh() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.UnpSizeHigh
            Else
                Return _RarHeaderDataExMono.UnpSizeHigh
            End If
        End Function

        Public Sub SetUnpSizeHigh(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.UnpSizeHigh = value
            Else
                _RarHeaderDataExMono.UnpSizeHigh = value
            End If
        End Sub

        Public Function GetHostOS() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.HostOS
            Else
                Return _RarHeaderDataExMono.HostOS
            End If
        End Function

        Public Sub SetHostOS(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.HostOS = value
            Else
                _RarHeaderDataExMono.HostOS = value
            End If
        End Sub

        Public Function GetFileCRC() As UInteger
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.FileCRC
            Else
                Return _RarHeaderDataExMono.FileCRC
            End If
        End Function

        Public Sub SetFileCRC(ByVal value As UInteger)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.FileCRC = value
            Else
                _RarHeaderDataExMono.FileCRC = value
            End If
        End Sub

        Public Function GetFileTime() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.FileTime
            Else
                Return _RarHeaderDataExMono.FileTime
            End If
        End Function

        Public Sub SetFileTime(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.FileTime = value
            Else
                _RarHeaderDataExMono.FileTime = value
            End If
        End Sub

        Public Function GetUnpVer() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.UnpVer
            Else
                Return _RarHeaderDataExMono.UnpVer
            End If
        End Function

        Public Sub SetUnpVer(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.UnpVer = value
            Else
                _RarHeaderDataExMono.UnpVer = value
            End If
        End Sub

        Public Function GetMethod() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.Method
            Else
                Return _RarHeaderDataExMono.Method
            End If
        End Function

        Public Sub SetMethod(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.Method = value
            Else
                _RarHeaderDataExMono.Method = value
            End If
        End Sub

        Public Function GetFileAttr() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.FileAttr
            Else
                Return _RarHeaderDataExMono.FileAttr
            End If
        End Function

        Public Sub SetFileAttr(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.FileAttr = value
            Else
                _RarHeaderDataExMono.FileAttr = value
            End If
        End Sub

        Public Function GetCmtBuf() As String
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.CmtBuf
            Else
                Return _RarHeaderDataExMono.CmtBuf
            End If
        End Function

        Public Sub SetCmtBuf(ByVal value As [String])
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.CmtBuf = value
            Else
                _RarHeaderDataExMono.CmtBuf = value
            End If
        End Sub

        Public Function GetCmtBufSize() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.CmtBufSize
            Else
                Return _RarHeaderDataExMono.CmtBufSize
            End If
        End Function

        Public Sub SetCmtBufSize(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.CmtBufSize = value
            Else
                _RarHeaderDataExMono.CmtBufSize = value
            End If
        End Sub

        Public Function GetCmtSize() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.CmtSize
            Else
                Return _RarHeaderDataExMono.CmtSize
            End If
        End Function

        Public Sub SetCmtSize(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.CmtSize = value
            Else
                _RarHeaderDataExMono.CmtSize = value
            End If
        End Sub

        Public Function GetCmtState() As Integer
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.CmtState
            Else
                Return _RarHeaderDataExMono.CmtState
            End If
        End Function

        Public Sub SetCmtState(ByVal value As Integer)
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.CmtState = value
            Else
                _RarHeaderDataExMono.CmtState = value
            End If
        End Sub

        Public Function GetReserved() As Integer()
            If _PlatformID <> PlatformID.Unix Then
                Return _RarHeaderDataEx.Reserved
            Else
                Return _RarHeaderDataExMono.Reserved
            End If
        End Function

        Public Sub SetReserved(ByVal value As Integer())
            If _PlatformID <> PlatformID.Unix Then
                _RarHeaderDataEx.Reserved = value
            Else
                _RarHeaderDataExMono.Reserved = value
            End If
        End Sub

        ''' <summary>
        ''' Allocates the arrays of the active layout only; loadInterface calls it before the first
        ''' header read.
        ''' </summary>
        Public Sub makestruct()
            If (_PlatformID <> PlatformID.Unix) Then
                _RarHeaderDataEx.Initialize()
            Else
                _RarHeaderDataExMono.Initialize()
            End If
        End Sub
    End Class

    Public Structure RarOpenArchiveData
        <MarshalAs(UnmanagedType.LPStr)> Public ArchiveName As String
        Public OpenMode As Integer
        Public OpenResult As Integer
        Public CmtBuf As String
        Public CmtBufSize As Integer
        Public CmtSize As Integer
        Public CmtState As Integer
    End Structure

    ''' <summary>
    ''' OpenMode 0 is used by ReadFileList, which only lists and skips, and 1 by the extract and
    ''' test paths.
    ''' </summary>
    Public Structure RarOpenArchiveDataEx
        <MarshalAs(UnmanagedType.LPStr)> Public ArchiveName As String
        <MarshalAs(UnmanagedType.LPWStr)> Public ArchiveNameW As String
        Public OpenMode As UInteger
        Public OpenResult As UInteger
        ''' <summary>
        ''' Points at the 16384-space buffer set in loadInterface; the library writes the archive
        ''' comment into it, and CmtSize reports how much was used.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPStr)> Public CmtBuf As String
        Public CmtBufSize As UInteger
        Public CmtSize As UInteger
        Public CmtState As UInteger
        Public Flags As UInteger
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> Public Reserved() As UInteger
    End Structure

    ''' <summary>
    ''' Passed as the operation argument of RARProcessFile: skip moves past the entry, test checks
    ''' it without writing, unpack writes it.
    ''' </summary>
    Public Enum OperationType As Integer
        OP_SKIP = 0
        OP_TEST = 1
        OP_UNPACK = 2
    End Enum

    ''' <summary>
    ''' Return codes of the native calls; ReadError maps some of them to text, and RaiseReadError
    ''' adds vbObjectError before raising.
    ''' </summary>
    Public Enum RarError As Integer
        RAR_SUCCESS = 0
        RAR_END_ARCHIVE = 10
        RAR_NO_MEMORY = 11
        RAR_BAD_DATA = 12
        RAR_BAD_ARCHIVE = 13
        RAR_UNKNOWN_FORMAT = 14
        RAR_EOPEN = 15
        RAR_ECREATE = 16
        RAR_ECLOSE = 17
        RAR_EREAD = 18
        RAR_EWRITE = 19
        RAR_SMALL_BUF = 20
        RAR_UNKNOWN = 21
        RAR_MISSING_PASSWORD = 22
    End Enum

    ''' <summary>
    ''' Returned from the callback; -1 tells the library to stop the current operation.
    ''' </summary>
    Private Enum ProgressResult As Integer
        Cancel = -1
        Proceed = 1
    End Enum

#End Region


    ''' <summary>
    ''' Managed signature for the library's callback: msg selects the event, and P1 and P2 carry its
    ''' data.
    ''' </summary>
    Public Delegate Function UNRARCallback(ByVal msg As Short, ByVal UserData As Integer, ByVal P1 As IntPtr, ByVal P2 As Integer) As Integer


    ''' <summary>
    ''' Reads the whole file list during construction, so open or header errors are raised from New
    ''' itself.
    ''' </summary>
    Public Sub New(ByVal archiveName As String)
        _ArchiveName = archiveName
        loadInterface()
    End Sub

    ''' <summary>
    ''' Same as the single-argument form, but the password is stored first so ReadFileList can pass
    ''' it to RARSetPassword on the listing pass.
    ''' </summary>
    Public Sub New(ByVal archiveName As String, ByVal password As String)
        MyBase.New()
        _ArchiveName = archiveName
        _Password = password
        loadInterface()
    End Sub

    Public Function GetThrowOnError() As Boolean
        Return _ThrowOnError
    End Function

    ''' <summary>
    ''' Affects only listFiles and GetFileListXml; errors from ProcessFiles and the constructor are
    ''' raised regardless.
    ''' </summary>
    Public Sub SetThrowOnError(ByVal value As Boolean) Implements IArchiveReader.SetThrowOnError
        _ThrowOnError = value
    End Sub

    Public Sub AddProgressHandler(ByVal handler As IArchiveReader.ExtractFileWithStreamEventHandler) Implements IArchiveReader.AddProgressHandler
        AddHandler Progress, handler
    End Sub

    Public Sub RemoveProgressHandler(ByVal handler As IArchiveReader.ExtractFileWithStreamEventHandler) Implements IArchiveReader.RemoveProgressHandler
        RemoveHandler Progress, handler
    End Sub

    Public Sub AddFileProcessedHandler(ByVal handler As IArchiveReader.ExtractFileEventHandler) Implements IArchiveReader.AddFileProcessedHandler
        AddHandler FileProcessed, handler
    End Sub

    Public Sub RemoveFileProcessedHandler(ByVal handler As IArchiveReader.ExtractFileEventHandler) Implements IArchiveReader.RemoveFileProcessedHandler
        RemoveHandler FileProcessed, handler
    End Sub

    ''' <summary>
    ''' result is changed only to Cancel, and only when the args' check returns True after all
    ''' handlers ran; otherwise the caller's value passes through unchanged.
    ''' </summary>
    Private Sub OnProgress(ByVal total As Long, ByVal current As Long, ByRef result As ProgressResult)
        Dim args As New ExtractProgressEventArgs(total, current)
        RaiseEvent Progress(Me, args)
        If args.jd() Then
            result = ProgressResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Reports the narrow-name form of the entry, not the decoded wide name.
    ''' </summary>
    Private Sub OnFileProcessed(ByVal file As FileEntry)
        RaiseEvent FileProcessed(Me, New ExtractFileEventArgs(file.Name))
    End Sub

    ''' <summary>
    ''' Builds a fresh structure of the platform's layout for each call and stores it in the
    ''' wrapper. Returns the native code: 0 means a header was read, and any other value, such as 10
    ''' at end of archive, ends the callers' loops.
    ''' </summary>
    Private Function ReadHeader2(ByVal archive As IntPtr, ByRef _
     WRarHeaderDataEx As RarHeaderDataExLight) As Integer
        Dim rval As Integer = ERAR_SUCCESS
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Dim lhead As New RarHeaderDataEx()

            rval = RARReadHeaderEx(archive, lhead)
            WRarHeaderDataEx.SetStruct(lhead)
        Else
            Dim lhead As New RarHeaderDataExMono()
            rval = RARReadHeaderEx(archive, lhead)
            WRarHeaderDataEx.SetStructMono(lhead)
        End If
        Return rval
    End Function

    ''' <summary>
    ''' Gets the Archived file collection, do not add your own files to this collection, it is handled by the class.
    ''' </summary>
    Public Function GetFileList() As Collection
        ' Returns the live cached collection; its entries describe the archive as it was when the
        ' instance was constructed.
        Return _Files
    End Function

    ''' <summary>
    ''' Gets the archive name and comment information read when the archive was opened.
    ''' </summary>
    Public Function GetComment() As RarComment
        Return _ArchiveComment
    End Function

    ''' <summary>
    ''' Get the number of files in the archive.
    ''' </summary>
    Public Function GetNumberOfFiles() As Integer
        ' _Files is created in loadInterface before listing, so this is 0, not an error, for an
        ' archive with no entries.
        Return _Files.Count
    End Function

    ''' <summary>
    ''' Computed once after listing; it does not change with later extraction.
    ''' </summary>
    Public ReadOnly Property TotalUncompressedSize() As Long
        Get
            Return _UncompressedSize
        End Get
    End Property

    ''' <summary>
    ''' filePath must equal the entry's narrow name exactly, after NUL trimming and Trim, for
    ''' ProcessFiles to unpack it.
    ''' </summary>
    Public Function ExtractFile(ByVal filePath As String, ByVal targetPath As String) As Boolean
        Dim singleList(0) As String
        singleList(0) = filePath
        Return ProcessFiles(singleList, targetPath)
    End Function

    Public Function ExtractFiles(ByVal files() As String, ByVal targetPath As String) As Boolean
        Return ProcessFiles(files, targetPath)
    End Function

    ''' <summary>
    ''' Stores the virtual directory first because listFiles calls its permission checks for every
    ''' entry.
    ''' </summary>
    Public Function ExtractArchive(ByVal targetPath As String, ByVal vdir As SolneZa.SDK.VirtualFileSystem.VirtualDirectory) As Boolean Implements IArchiveReader.ExtractArchive
        Me.vdir = vdir
        Return ExtractAll(targetPath)
    End Function

    ''' <summary>
    ''' Uses the single-argument ProcessFiles, which tests the entry rather than writing it.
    ''' </summary>
    Public Function TestFile(ByVal filePath As String) As Boolean
        Dim singleList(0) As String
        singleList(0) = filePath
        Return ProcessFiles(singleList)
    End Function

    Public Function TestFiles(ByVal files() As String) As Boolean
        Return ProcessFiles(files)
    End Function

    ''' <summary>
    ''' Despite the name, this runs listFiles in test mode over every entry and writes nothing to
    ''' disk.
    ''' </summary>
    Public Function ExtractFiles() As Boolean
        Return Uncompress()
    End Function

    ''' <summary>
    ''' Order matters: the header arrays and comment buffers must be in place before ReadFileList
    ''' opens the archive, and the size total can only be summed after the listing has filled
    ''' _Files.
    ''' </summary>
    Private Sub loadInterface()
        Try
            rarVersion = RARGetDllVersion()
        Catch ex As Exception
            rarVersion = -1
        End Try

        _HeaderData.makestruct()
        ' A 16384-character buffer marshaled as LPStr gives the library writable space for the
        ' archive comment; CmtBufSize tells it the same limit.
        _ArchiveData.CmtBuf = Space(16384)
        _ArchiveData.CmtBufSize = 16384UI
        ' Both name fields carry an explicit trailing NUL; the ANSI and wide forms are set from
        ' the same string.
        _ArchiveData.ArchiveName = _ArchiveName & vbNullChar
        _ArchiveData.ArchiveNameW = _ArchiveName & vbNullChar
        _HeaderData.SetCmtBuf(Space(16384))

        _Files = New Collection()
        ReadFileList()

        _UncompressedSize = 0
        ' Each item is unboxed as FileEntry; the collection holds nothing else because only
        ' ReadFileList adds to it.
        For Each file As FileEntry In _Files
            _UncompressedSize += file.Size
        Next
    End Sub

    ''' <summary>
    ''' Listing pass: opens in list mode, copies each header into a FileEntry and skips it, so no
    ''' data is decompressed.
    ''' </summary>
    Private Sub ReadFileList()
        _ArchiveData.OpenMode = 0UI
        archive = RAROpenArchiveEx(_ArchiveData)

        ' ReadError raises, so when the open failed, execution never reaches the password or
        ' header calls.
        If _ArchiveData.OpenResult <> ERAR_SUCCESS Then
            ReadError(CType(CInt(_ArchiveData.OpenResult), RarError), _ArchiveName)
        End If

        If _Password <> String.Empty Then
            RARSetPassword(archive, _Password)
        End If

        Dim result As Integer
        Dim proccesing As Integer

        ' Held in a local and kept alive by GC.KeepAlive at the end; the library only stores the
        ' pointer.
        Dim rarCallback As New UNRARCallback(AddressOf UnRARCallbackHandler)
        RARSetCallback(archive, rarCallback, 0)

        ' The first header must be read before the archive-name fields below are taken from it.
        result = ReadHeader2(archive, _HeaderData)

        _ArchiveComment.Name = New [String](_HeaderData.GetArchiveName())
        _ArchiveComment.NameW = Encoding.Unicode.GetString(_HeaderData.GetArchiveNameData())
        ' The comment fields come from the open call; for an archive without a comment the buffer
        ' keeps its spaces.
        _ArchiveComment.CommentData = _ArchiveData.CmtBuf
        _ArchiveComment.BufferSize = CInt(_ArchiveData.CmtBufSize)
        _ArchiveComment.Size = CInt(_ArchiveData.CmtSize)
        _ArchiveComment.State = CInt(_ArchiveData.CmtState)

        ' Each iteration records the current header, then skips it, which advances to the next; a
        ' nonzero skip result raises through ReadError and ends the listing.
        Do While (result = 0)
            Dim file As FileEntry = RarExtractionDetail()
            _Files.Add(file)

            proccesing = RARProcessFile(archive, OperationType.OP_SKIP, String.Empty, String.Empty)
            If (proccesing <> 0) Then
                ReadError(CType(proccesing, RarError))
            End If

            result = ReadHeader2(archive, _HeaderData)
        Loop

        ' The handle is closed and cleared here on success; error paths are closed inside
        ' RaiseReadError.
        RARCloseArchive(archive)
        archive = IntPtr.Zero
        GC.KeepAlive(rarCallback)
    End Sub

    ''' <summary>
    ''' Copies the current header from _HeaderData, so it must be called before the next ReadHeader2
    ''' overwrites it.
    ''' </summary>
    Private Function RarExtractionDetail() As FileEntry
        Dim file As FileEntry = New FileEntry()
        file.Name = New [String](_HeaderData.GetFileName())
        file.aName = Encoding.Unicode.GetString(_HeaderData.GetFileNameData())
        file.Flags = _HeaderData.GetFlags()
        ' Sizes arrive as two signed 32-bit halves and are joined into one Long.
        file.CompressedSize = CombineTwoToLong(_HeaderData.GetPackSize(), _HeaderData.GetPackSizeHigh())
        file.Size = CombineTwoToLong(_HeaderData.GetUnpSize(), _HeaderData.GetUnpSizeHigh())
        file.OSType = _HeaderData.GetHostOS()
        file.FileCRC = _HeaderData.GetFileCRC()
        file.FileTime = _HeaderData.GetFileTime()
        file.UnpVer = _HeaderData.GetUnpVer()
        file.Method = _HeaderData.GetMethod()
        file.Attributes = _HeaderData.GetFileAttr()

        Return file
    End Function

    ''' <summary>
    ''' A negative LowPart is the unsigned value wrapped, so 2^32 is added back. Example: LowPart -1
    ''' and HighPart 1 give 4294967295 + 4294967296 = 8589934591; LowPart 100 and HighPart 0 give
    ''' 100.
    ''' </summary>
    Private Function CombineTwoToLong(ByVal LowPart As Integer, ByVal HighPart As Integer) As Long
        Return CLng(IIf((LowPart >= 0), LowPart, LowPart + 4294967296L) + (CType(HighPart, Long) << 32))
    End Function

    ''' <summary>
    ''' Unpack variant: writes the requested entries under targetPath.
    ''' </summary>
    Private Function ProcessFiles(ByVal files() As String, ByVal targetPath As String) As Boolean
        Return ProcessFiles(files, targetPath, OperationType.OP_UNPACK)
    End Function

    ''' <summary>
    ''' Test variant: passes an empty path because test mode writes nothing.
    ''' </summary>
    Private Function ProcessFiles(ByVal files() As String) As Boolean
        Return ProcessFiles(files, String.Empty, OperationType.OP_TEST)
    End Function

    ''' <summary>
    ''' Walks the headers in extract mode and processes only entries whose name appears in Files,
    ''' skipping the rest. It stops at the end of the archive or once as many matches as Files has
    ''' elements are done. Example: Files {a, b} over entries a, c, b processes a, skips c,
    ''' processes b, then stops. Failures are raised through ReadError; a normal return is always
    ''' True.
    ''' </summary>
    Private Function ProcessFiles(ByVal Files() As String, ByVal modifiedTargetPath As String, ByVal callbackRule As Integer) As Boolean
        _ArchiveData.OpenMode = 1UI
        archive = RAROpenArchiveEx(_ArchiveData)

        If _ArchiveData.OpenResult <> ERAR_SUCCESS Then
            ReadError(CType(CInt(_ArchiveData.OpenResult), RarError), _ArchiveName)
        End If

        If _Password <> String.Empty Then
            RARSetPassword(archive, _Password)
        End If

        Dim proccesing As Integer
        Dim indexFiles As Integer
        Dim result As Integer

        Dim rarCallback As New UNRARCallback(AddressOf UnRARCallbackHandler)
        RARSetCallback(archive, rarCallback, 0)

        result = ReadHeader2(archive, _HeaderData)
        indexFiles = 0

        ' The loop stops on a nonzero header result or when the match count reaches Files.Length,
        ' whichever comes first.
        Do Until (result <> 0 Or indexFiles = Files.Length)

            Dim isOKtoExtract As Boolean = False
            Dim file As FileEntry
            For i As Integer = 0 To Files.Length - 1
                ' Cuts the narrow name at its first NUL and trims it, so the comparison ignores
                ' the fixed-size padding.
                Dim winFilename As String = New [String](_HeaderData.GetFileName()).Split(ControlChars.NullChar)(0).Trim()
                If winFilename = Files(i) Then
                    file = RarExtractionDetail()
                    ' The progress total is the unpacked size, and readTrans restarts at zero for
                    ' each processed entry.
                    packedTrans = file.Size
                    readTrans = 0
                    ' destName is Nothing, so the library builds the output path itself from
                    ' modifiedTargetPath and the stored entry name.
                    proccesing = RARProcessFile(archive, callbackRule, modifiedTargetPath, Nothing)

                    If (proccesing <> 0) Then
                        ReadError(CType(proccesing, RarError))
                    End If

                    ' A match counts once toward the stop condition; Exit For prevents one header
                    ' from being matched against several requested names.
                    indexFiles += 1
                    OnFileProcessed(file)
                    isOKtoExtract = True
                    ' exit loop
                    Exit For
                End If
            Next

            ' Unmatched entries must still be skipped so the next header read moves past them.
            If Not isOKtoExtract Then
                proccesing = RARProcessFile(archive, OperationType.OP_SKIP, String.Empty, String.Empty)
                If (proccesing <> 0) Then
                    ReadError(CType(proccesing, RarError))
                End If
            End If

            result = ReadHeader2(archive, _HeaderData)
        Loop

        RARCloseArchive(archive)
        archive = IntPtr.Zero
        GC.KeepAlive(rarCallback)

        ' Raised errors are the failure signal here; this method never returns False.
        Return True
    End Function

    ''' <summary>
    ''' Unpacks every entry, with permission checks, through listFiles.
    ''' </summary>
    Private Function ExtractAll(ByVal folderName As String) As Boolean
        Return listFiles(folderName, OperationType.OP_UNPACK)
    End Function

    ''' <summary>
    ''' Tests every entry through listFiles without writing.
    ''' </summary>
    Private Function Uncompress() As Boolean
        Return Me.listFiles(String.Empty, OperationType.OP_TEST)
    End Function

    ''' <summary>
    ''' Walks every entry in extract mode. For each one it builds the target path, requires it to
    ''' stay under folderName, checks the virtual directory permissions, creates missing parent
    ''' directories, then lets the library process the entry. Any exception ends the walk; the
    ''' Finally block closes the handle in all cases.
    ''' </summary>
    Private Function listFiles(ByVal folderName As String, ByVal OpMode As Integer) As Boolean
        _ArchiveData.OpenMode = 1UI

        archive = RAROpenArchiveEx(_ArchiveData)

        Try

            If _ArchiveData.OpenResult <> ERAR_SUCCESS Then
                ReadError(CType(CInt(_ArchiveData.OpenResult), RarError), _ArchiveName)
            End If

            If _Password <> String.Empty Then
                RARSetPassword(archive, _Password)
            End If

            Dim file As FileEntry
            Dim targetName As String
            Dim iCreateDir As Integer
            Dim createDirFiles As List(Of String)
            Dim intdir As String
            Dim tempCurrentLocation As DirectoryInfo
            Dim result As Integer
            Dim proccesing As Integer

            Dim rarCallback As New UNRARCallback(AddressOf UnRARCallbackHandler)
            RARSetCallback(archive, rarCallback, 0)

            result = ReadHeader2(archive, _HeaderData)

            ' Each entry is processed in archive order; stopping on the first failure leaves
            ' earlier entries already written.
            Do While (result = 0)

                file = RarExtractionDetail()
                ' Resets the shared counters before RARProcessFile so the callback reports
                ' progress for this entry alone.
                packedTrans = file.Size
                readTrans = 0

                If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                    ' Two-byte wide names end at the first NUL of their padding; on other systems
                    ' the four-byte characters decode with NULs between letters, so the string is
                    ' cut at the last NUL and then all NULs are removed. Example: "a" stored as
                    ' bytes 61 00 00 00 decodes to "a" plus NUL, and removing NULs leaves "a".
                    targetName = Path.Combine(folderName.Trim(), file.aName.Substring(0, file.aName.IndexOf(ControlChars.NullChar)))
                Else
                    targetName = Path.Combine(folderName.Trim(), file.aName.Substring(0, file.aName.LastIndexOf(ControlChars.NullChar)).Replace(vbNullChar, String.Empty))
                End If

                ' GetFullPath resolves ".." segments, so a name that climbs out of the folder is
                ' caught by the prefix test below.
                targetName = Path.GetFullPath(targetName)

                ' Example: folder /data/out with entry ../x resolves to /data/x, which does not
                ' start with /data/out/, so the entry is refused before anything is written.
                If Not IsInsideFolder(folderName.Trim(), targetName) Then
                    RARCloseArchive(archive)
                    archive = IntPtr.Zero

                    Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, targetName.Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                End If

                intdir = Path.GetDirectoryName(targetName)

                ' A missing parent directory needs create permission; an existing one needs view
                ' permission.
                If Not Directory.Exists(intdir) Then
                    If Not Me.vdir.CanCreateDirectory(intdir) Then
                        RARCloseArchive(archive)
                        archive = IntPtr.Zero

                        Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, intdir.Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                    End If

                ElseIf Not Me.vdir.CanViewDirectory(intdir) Then
                    RARCloseArchive(archive)
                    archive = IntPtr.Zero

                    Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, intdir.Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                End If

                ' Entries with a zero CRC are checked with the directory-creation permission and
                ' all others with file-creation permission.
                If file.FileCRC = 0 AndAlso Not Me.vdir.CanCreateDirectory(targetName) Then
                    RARCloseArchive(archive)
                    archive = IntPtr.Zero

                    Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, targetName.Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                End If

                If file.FileCRC <> 0 AndAlso Not Me.vdir.CanCreateFile(targetName) Then
                    RARCloseArchive(archive)
                    archive = IntPtr.Zero

                    Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, targetName.Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                End If

                Dim currentLocation As New FileInfo(targetName)

                ' Collects each missing ancestor from the deepest upward, then creates them from
                ' the top down so every parent exists before its child. Example: target
                ' /a/b/c/f.txt with only /a present lists /a/b/c then /a/b, and the loop creates
                ' /a/b first.
                If Not currentLocation.Directory.Exists Then
                    Dim choDir As Boolean = SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux
                    tempCurrentLocation = currentLocation.Directory
                    'Add Directory to List until reach a existing location
                    createDirFiles = New List(Of String)
                    While Not tempCurrentLocation.Exists
                        createDirFiles.Add(tempCurrentLocation.FullName)
                        tempCurrentLocation = tempCurrentLocation.Parent
                    End While
                    'from last non-existing location create all missing directories.

                    For iCreateDir = createDirFiles.Count - 1 To 0 Step -1

                        ' Each new directory is checked on its own; a refusal throws before it is
                        ' created, and the Finally block closes the archive.
                        If Not Me.vdir.CanCreateDirectory(createDirFiles.Item(iCreateDir)) Then
                            Throw New SolneZa.SDK.Security.SecurityException(String.Format(SolneZa.SDK.Resources.GlobalMessages.Exception_CanNotAccessDirectoryText, createDirFiles.Item(iCreateDir).Replace(folderName.Trim(), String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                        End If

                        Directory.CreateDirectory(createDirFiles.Item(iCreateDir))
                        If choDir Then
                            ' On Linux, the new directory's owner is set right after it is
                            ' created.
                            SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(createDirFiles.Item(iCreateDir), False)
                        End If
                    Next

                End If

                ' The library derives the output path from folderName and the stored entry name;
                ' targetName above serves only the managed checks and directory creation.
                proccesing = RARProcessFile(archive, OpMode, folderName, String.Empty)

                If (proccesing <> 0) Then
                    ReadError(CType(proccesing, RarError))
                End If

                OnFileProcessed(file)

                result = ReadHeader2(archive, _HeaderData)

            Loop

            ' Keeps the callback delegate reachable until every RARProcessFile call has returned.
            GC.KeepAlive(rarCallback)

        Catch ex As System.Exception
            ' When ThrowOnError is off, the failure is logged and the function returns False.
            If _ThrowOnError Then Throw
            SolneZa.SDK.LogManager.WriteError(ex)
            Return False
        Finally
            ' Runs on success, on return False and on rethrow, so the handle is closed and cleared
            ' in every case.
            RARCloseArchive(archive)
            archive = IntPtr.Zero
        End Try
        ' Returns True only when the whole archive was processed without an error.
        Return True
    End Function

    ''' <summary>
    ''' Tests whether fullPath lies under baseFolder. An empty base means the current directory. The
    ''' trailing separator keeps a sibling such as /data/out2 from matching /data/out. Comparison is
    ''' case-sensitive only on Unix.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal baseFolder As String, ByVal fullPath As String) As Boolean
        Dim root As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
        If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            root &= Path.DirectorySeparatorChar
        End If
        Dim comparison As StringComparison = If(Environment.OSVersion.Platform = PlatformID.Unix, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        Return fullPath.StartsWith(root, comparison)
    End Function

    ''' <summary>
    ''' Called by the library during header and process calls. The return value steers it: -1 stops
    ''' the operation, 1 continues, and the default 0 is returned for messages not handled below,
    ''' including a volume message whose P2 is neither 0 nor 1.
    ''' </summary>
    Public Function UnRARCallbackHandler(ByVal msg As Short, ByVal UserData As Integer, ByVal P1 As IntPtr, ByVal P2 As Integer) As Integer
        Dim ret As Integer = Nothing
        Select Case msg
            Case 0 ' ucm_CHANGEVOLUME
                ' Asking for another volume is answered with -1, so a missing volume stops
                ' processing instead of waiting for input.
                If P2 = 0 Then ' RAR_VOL_ASK
                    SolneZa.SDK.LogManager.WriteDebug("RAR: Cancel request?!")
                    ret = -1
                ElseIf P2 = 1 Then ' RAR_VOL_NOTIFY
                    ret = 1
                End If
                Exit Select
            Case 1 'ucm_PROCESSDATA
                Dim AbortProcessing1 As ProgressResult = ProgressResult.Proceed
                ' P2 carries the size of the data block just processed; the sum is compared with
                ' packedTrans to report progress for the current entry.
                readTrans += P2
                OnProgress(packedTrans, readTrans, AbortProcessing1)
                If AbortProcessing1 = ProgressResult.Cancel Then
                    ret = -1
                Else
                    ret = 1
                End If
                Exit Select
            Case 2 'ucm_NEEDPASSWORD
                ' Unpacking password
                Dim PwdEvr As String = "ARCHIVE_PASSWORD_PLACEHOLDER"
                ' Copies a fixed ASCII string and a terminating NUL into the buffer at P1; P2 is a
                ' by-value parameter, so the assignment on the next line stays local.
                Dim PwdEvrB As Byte() = Encoding.ASCII.GetBytes(PwdEvr & vbNullChar)
                P2 = PwdEvr.Length
                Marshal.Copy(PwdEvrB, 0, P1, PwdEvrB.Length)
                ret = 1
                Exit Select
            Case Else
                SolneZa.SDK.LogManager.WriteDebug("RAR: Unknown Message sent {0}", msg)
                Exit Select
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Used after failed opens. Only four codes get text that includes the archive name; every
    ''' other code is raised with an empty message.
    ''' </summary>
    Private Sub ReadError(ByVal theError As RarError, ByVal archiveName As String)
        Dim errorText As String = String.Empty
        Select Case theError
            Case RarError.RAR_NO_MEMORY
                errorText = "Not enough memory to initialize data structures."
            Case RarError.RAR_EOPEN
                errorText = "Cannot create " & archiveName
            Case RarError.RAR_BAD_ARCHIVE
                errorText = archiveName & " is not a RAR archive"
            Case RarError.RAR_BAD_DATA
                errorText = archiveName & ": archive header broken"
        End Select
        RaiseReadError(CInt(theError), errorText)
    End Sub

    ''' <summary>
    ''' Used after failed RARProcessFile calls; codes without a case, including RAR_SUCCESS if it
    ''' were passed, get "Unknown Error: " plus the number.
    ''' </summary>
    Private Sub ReadError(ByVal theError As RarError)
        Dim errorText As String
        Select Case theError
            Case RarError.RAR_UNKNOWN_FORMAT
                errorText = "Unknown archive format"
            Case RarError.RAR_BAD_ARCHIVE
                errorText = "Bad Archive (not RAR format)"
            Case RarError.RAR_ECREATE
                errorText = "File create error"
            Case RarError.RAR_EOPEN
                errorText = "Cannot find volume"
            Case RarError.RAR_ECLOSE
                errorText = "File close error"
            Case RarError.RAR_EREAD
                errorText = "Read error"
            Case RarError.RAR_EWRITE
                errorText = "Write error"
            Case RarError.RAR_BAD_DATA
                errorText = "CRC error"
            Case RarError.RAR_UNKNOWN
                errorText = "Unknown error"
            Case Else
                errorText = "Unknown Error: " & CStr(CInt(theError))
        End Select
        RaiseReadError(CInt(theError), errorText)
    End Sub

    ''' <summary>
    ''' Closes the open handle first, except under Mono, so a raised error does not leave the
    ''' archive open. Err.Raise then throws, giving vbObjectError plus the code as the error number;
    ''' for example, RAR_BAD_DATA 12 becomes vbObjectError + 12. Callers never continue after this
    ''' call.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining Or MethodImplOptions.NoOptimization)>
    Private Sub RaiseReadError(ByVal theError As Integer, ByVal errorText As String)
        ' Failures while closing are swallowed so that the RAR error itself is still the one
        ' raised.
        Try
            If archive <> IntPtr.Zero And Not SolneZa.SDK.Utility.IsMonoEnvironment() Then
                RARCloseArchive(archive)
                archive = IntPtr.Zero
            End If
        Catch ex As Exception
        End Try
        Err.Raise(theError + vbObjectError, Nothing, errorText, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Always True; library availability is not checked here, and rarVersion is the only trace of a
    ''' failed probe.
    ''' </summary>
    Public ReadOnly Property IsAvailable() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Closes only a handle that is still open, and only on the first call; later calls just set
    ''' the flag again.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue AndAlso archive <> IntPtr.Zero Then
            RARCloseArchive(archive)
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Always 0; SetLimit below ignores its value, so no limit is applied by this reader.
    ''' </summary>
    Public Function GetLimit() As Long Implements IArchiveReader.GetLimit
        Return 0
    End Function

    Public Sub SetLimit(ByVal value As Long) Implements IArchiveReader.SetLimit
    End Sub

    ''' <summary>
    ''' Builds the XML from the cached entries, with no new pass over the archive. Each name is cut
    ''' at its NUL padding the same way as in listFiles, and backslashes become forward slashes.
    ''' Size is written in decimal and CRC as eight uppercase hex digits; for example, CRC 255
    ''' becomes 000000FF.
    ''' </summary>
    Public Function GetFileListXml() As String Implements IArchiveReader.GetFileListXml
        Dim fileName As String
        Dim crc As String
        Try
            Using stream As New MemoryStream()
                ' The writer and the reader both use Encoding.Default, so the bytes are read back
                ' with the same encoding that wrote them.
                Using writer As New XmlTextWriter(stream, Encoding.Default)
                    writer.Formatting = System.Xml.Formatting.Indented
                    ' Writes a declaration with standalone="yes"; the root Files element is closed
                    ' explicitly below.
                    writer.WriteStartDocument(True)
                    writer.WriteStartElement("Files")
                    For Each file As FileEntry In _Files
                        If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                            fileName = file.aName.Substring(0, file.aName.IndexOf(ControlChars.NullChar))
                        Else
                            fileName = file.aName.Substring(0, file.aName.LastIndexOf(ControlChars.NullChar)).Replace(vbNullChar, String.Empty)
                        End If
                        crc = file.FileCRC.ToString("x8").ToUpper()
                        writer.WriteStartElement("File")
                        writer.WriteAttributeString("Name", fileName.Replace("\"c, "/"c))
                        writer.WriteAttributeString("Size", CStr(file.Size))
                        writer.WriteAttributeString("CRC", crc)
                        writer.WriteEndElement()
                    Next
                    writer.WriteEndElement()
                    ' Flush pushes buffered output into the stream before it is rewound; without
                    ' it the reader could see an incomplete document.
                    writer.Flush()
                    stream.Position = 0
                    Using reader As New StreamReader(stream, Encoding.Default)
                        Return reader.ReadToEnd()
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' With ThrowOnError off, the error is logged and the method falls through to return an
            ' empty string.
            If _ThrowOnError Then Throw
            SolneZa.SDK.LogManager.WriteError(ex)
        End Try
        Return String.Empty
    End Function
End Class
