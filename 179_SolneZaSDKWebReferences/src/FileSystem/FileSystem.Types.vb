Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

' Data types of the FileSystem service that its proxy passes and returns, written as wsdl.exe
' generates them: public properties over backing fields, XmlType in the service's namespace.
Namespace FileSystem

    ''' <summary>
    ''' A file as the service lists it: the values of System.IO.FileInfo, with Directory as the
    ''' folder's path. LinuxExecutable is only filled on Linux hosts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class FileInfo
        
        Private attributesField As FileAttributes
        
        Private creationTimeField As Date
        
        Private creationTimeUtcField As Date
        
        Private existsField As Boolean
        
        Private extensionField As String
        
        Private fullNameField As String
        
        Private lastAccessTimeField As Date
        
        Private lastAccessTimeUtcField As Date
        
        Private lastWriteTimeField As Date
        
        Private lastWriteTimeUtcField As Date
        
        Private nameField As String
        
        Private directoryField As String
        
        Private isReadOnlyField As Boolean
        
        Private lengthField As Long
        
        Private linuxExecutableField As Boolean
        
        '''<remarks/>
        Public Property Attributes() As FileAttributes
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreationTime() As Date
            Get
                Return Me.creationTimeField
            End Get
            Set
                Me.creationTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreationTimeUtc() As Date
            Get
                Return Me.creationTimeUtcField
            End Get
            Set
                Me.creationTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Exists() As Boolean
            Get
                Return Me.existsField
            End Get
            Set
                Me.existsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Extension() As String
            Get
                Return Me.extensionField
            End Get
            Set
                Me.extensionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastAccessTime() As Date
            Get
                Return Me.lastAccessTimeField
            End Get
            Set
                Me.lastAccessTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastAccessTimeUtc() As Date
            Get
                Return Me.lastAccessTimeUtcField
            End Get
            Set
                Me.lastAccessTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastWriteTime() As Date
            Get
                Return Me.lastWriteTimeField
            End Get
            Set
                Me.lastWriteTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastWriteTimeUtc() As Date
            Get
                Return Me.lastWriteTimeUtcField
            End Get
            Set
                Me.lastWriteTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Directory() As String
            Get
                Return Me.directoryField
            End Get
            Set
                Me.directoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsReadOnly() As Boolean
            Get
                Return Me.isReadOnlyField
            End Get
            Set
                Me.isReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Length() As Long
            Get
                Return Me.lengthField
            End Get
            Set
                Me.lengthField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LinuxExecutable() As Boolean
            Get
                Return Me.linuxExecutableField
            End Get
            Set
                Me.linuxExecutableField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A folder as the service lists it: the values of System.IO.DirectoryInfo, with Parent and Root
    ''' as paths.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class DirectoryInfo
        
        Private attributesField As FileAttributes
        
        Private creationTimeField As Date
        
        Private creationTimeUtcField As Date
        
        Private existsField As Boolean
        
        Private extensionField As String
        
        Private fullNameField As String
        
        Private lastAccessTimeField As Date
        
        Private lastAccessTimeUtcField As Date
        
        Private lastWriteTimeField As Date
        
        Private lastWriteTimeUtcField As Date
        
        Private nameField As String
        
        Private parentField As String
        
        Private rootField As String
        
        '''<remarks/>
        Public Property Attributes() As FileAttributes
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreationTime() As Date
            Get
                Return Me.creationTimeField
            End Get
            Set
                Me.creationTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreationTimeUtc() As Date
            Get
                Return Me.creationTimeUtcField
            End Get
            Set
                Me.creationTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Exists() As Boolean
            Get
                Return Me.existsField
            End Get
            Set
                Me.existsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Extension() As String
            Get
                Return Me.extensionField
            End Get
            Set
                Me.extensionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastAccessTime() As Date
            Get
                Return Me.lastAccessTimeField
            End Get
            Set
                Me.lastAccessTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastAccessTimeUtc() As Date
            Get
                Return Me.lastAccessTimeUtcField
            End Get
            Set
                Me.lastAccessTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastWriteTime() As Date
            Get
                Return Me.lastWriteTimeField
            End Get
            Set
                Me.lastWriteTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastWriteTimeUtc() As Date
            Get
                Return Me.lastWriteTimeUtcField
            End Get
            Set
                Me.lastWriteTimeUtcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Parent() As String
            Get
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Root() As String
            Get
                Return Me.rootField
            End Get
            Set
                Me.rootField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Folder permissions the service reads from the nearest folder config file (SolneZa.SDK.Misc.FolderConfig
    ''' on the service side).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class FolderConfig
        
        Private hasConfigField As Boolean
        
        Private listField As Boolean
        
        Private readField As Boolean
        
        Private renameField As Boolean
        
        Private writeField As Boolean
        
        Private deleteField As Boolean
        
        '''<remarks/>
        Public Property HasConfig() As Boolean
            Get
                Return Me.hasConfigField
            End Get
            Set
                Me.hasConfigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property List() As Boolean
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Read() As Boolean
            Get
                Return Me.readField
            End Get
            Set
                Me.readField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Rename() As Boolean
            Get
                Return Me.renameField
            End Get
            Set
                Me.renameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Write() As Boolean
            Get
                Return Me.writeField
            End Get
            Set
                Me.writeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Delete() As Boolean
            Get
                Return Me.deleteField
            End Get
            Set
                Me.deleteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A drive returned by GetDrive and GetDrives. No caller reads a member of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class DriveInfo
    End Class

    ''' <summary>
    ''' Result of GetDirectoryListing. No caller reads a member of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class DirectoryListing
    End Class

    ''' <summary>
    ''' Result of ReadFileExtended. No caller reads a member of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Class FileExtended
    End Class

    ''' <summary>
    ''' Serialized by name. The values are those of System.IO.FileAttributes, because local listings
    ''' assign System.IO.FileAttributes values to the Attributes properties directly.
    ''' </summary>
    <System.FlagsAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Enum FileAttributes
        
        '''<remarks/>
        [ReadOnly] = 1
        
        '''<remarks/>
        Hidden = 2
        
        '''<remarks/>
        System = 4
        
        '''<remarks/>
        Directory = 16
        
        '''<remarks/>
        Archive = 32
        
        '''<remarks/>
        Device = 64
        
        '''<remarks/>
        Normal = 128
        
        '''<remarks/>
        Temporary = 256
        
        '''<remarks/>
        SparseFile = 512
        
        '''<remarks/>
        ReparsePoint = 1024
        
        '''<remarks/>
        Compressed = 2048
        
        '''<remarks/>
        Offline = 4096
        
        '''<remarks/>
        NotContentIndexed = 8192
        
        '''<remarks/>
        Encrypted = 16384
        
        '''<remarks/>
        IntegrityStream = 32768
        
        '''<remarks/>
        NoScrubData = 131072
    End Enum

    ''' <summary>
    ''' The System.IO.SearchOption the service takes for GetFilesWithPermissionsSearchOption.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Public Enum SearchOption
        
        '''<remarks/>
        TopDirectoryOnly
        
        '''<remarks/>
        AllDirectories
    End Enum

End Namespace
