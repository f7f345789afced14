Imports System.Runtime.Caching
Imports System.IO
Imports System.Threading
Imports System.Web

''' <summary>
''' Provides access to the SolneZa Caching system
''' </summary>
Public Class Cache

    ''' <summary>Cache key of the site map table (the menu pages of the master pages).</summary>
    Public Const CacheSiteMap As String = "CacheSiteMap"

    ''' <summary>
    ''' Caching system based on HttpRuntime.Cache
    ''' </summary>
    Private NotInheritable Class ClassicCache

#Region " Private Declarations "

        Private Shared runtime As HttpRuntime
        Private Shared webCache As System.Web.Caching.Cache

        ''' <summary>
        ''' Internal Syncronization locking object
        ''' </summary>
        Private Shared aLock As New Object

        ''' <summary>
        ''' Internal configuration flag
        ''' </summary>
        Private Shared configuredFlag As Object = Nothing
#End Region


#Region " Private Methods "

        ''' <summary>
        ''' Tests to see if application is an http application
        ''' </summary>
        ''' <returns>Boolean</returns>
        Private Shared Function IsHttpContextAvailable() As Boolean

            ' This check is not called anywhere in this class.
            Return HttpContext.Current IsNot Nothing

        End Function

        ''' <summary>
        ''' Reads Config File Setting to see if caching is enabled
        ''' </summary>
        ''' <returns>Boolean</returns>
        Public Shared Function IsConfigured() As Boolean

            ' Only read config when necessary
            If configuredFlag Is Nothing Then
                ' The setting is read once per application domain and then kept, so a change takes
                ' effect only after a restart. Any value other than "true" (case-insensitive)
                ' disables caching.
                configuredFlag = Utility.AppSettings("Cache.Enabled").Equals("true", StringComparison.OrdinalIgnoreCase)
            End If

            Return CBool(configuredFlag)

        End Function

        ''' <summary>
        ''' Initializes caching system
        ''' </summary>
        Private Shared Sub Initialise()

            ' Thread safe initialization
            SyncLock aLock

                ' Should we enable the cache?
                If runtime Is Nothing And IsConfigured() Then

                    ' cache using current context
                    runtime = New HttpRuntime
                    webCache = System.Web.HttpRuntime.Cache

                Else

                    ' Always maintain cache reference
                    If webCache Is Nothing Then webCache = System.Web.HttpRuntime.Cache

                End If

            End SyncLock

        End Sub
#End Region

#Region " Public Methods "


        ''' <summary>
        ''' Puts an object into the cache using a default time of 5 minutes
        ''' </summary>
        ''' <param name="key">Key used to reference the stored item</param>
        ''' <param name="value">Object to store</param>
        Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object)

            ' Store object to cache
            StoreToCache(key, value, New TimeSpan(0, 5, 0))

        End Sub

        Public Shared Function GetFromCache(ByVal key As String) As Object

            ' A Nothing key throws even when caching is disabled. When disabled, and on any lookup
            ' error, the result is Nothing, the same as a miss.
            If IsNothing(key) Then

                ' Throw exception
                Throw New ArgumentNullException("key")

            Else

                ' Check configuration
                If IsConfigured = False Then Return Nothing

                ' Initialise Cache
                Initialise()

                ' Return object from cache
                Try
                    Return webCache(key)
                Catch
                End Try

            End If

            Return Nothing

        End Function


        Public Shared Function IsInCache(ByVal key As String) As Boolean

            ' Unlike GetFromCache, this lookup is not guarded by Try, so lookup errors reach the
            ' caller.
            If IsNothing(key) Then Throw New ArgumentNullException("key")

            ' Check configuration
            If IsConfigured() = False Then Return False

            ' Initialise Cache
            Initialise()

            ' Return boolean
            Return (webCache(key) IsNot Nothing)

        End Function

        ''' <summary>
        ''' Puts an object into the cache for the given time span
        ''' </summary>
        ''' <param name="key">Key used to reference the stored item</param>
        ''' <param name="value">Object to store</param>
        ''' <param name="expiration">Object to specify the expiration time</param>
        Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object, ByVal expiration As TimeSpan)

            ' Check configuration
            If IsConfigured() Then

                ' Initialise Cache
                Initialise()

                If IsNothing(key) Then

                    ' Throw exception
                    Throw New ArgumentNullException("key")

                ElseIf IsNothing(expiration) Then

                    ' Throw exception
                    Throw New ArgumentNullException("expiration")

                Else

                    ' Remove item for existing objects
                    DeleteValueFromCache(key)

                    ' Cache per file 
                    Dim cachePath As String = Nothing
                    ' The section is the text before the first colon, so key "DOMAINS:42" uses
                    ' marker "DOMAINS.cch". Keys without a colon all share the marker ".cch".
                    If key.IndexOf(":") <> -1 Then

                        ' Return cache path section
                        cachePath = Path.Combine(Utility.GetCachePath(), (key.Substring(0, key.IndexOf(":"))) + ".cch").Replace(Utility.GetCachePath & Path.PathSeparator, String.Empty)

                    Else
                        cachePath = Path.Combine(Utility.GetCachePath(), ".cch")
                    End If

                    ' Create dependency path information
                    Dim item As FileInfo = New FileInfo(cachePath)
                    ' The marker file is written only when missing. An IOException is swallowed so
                    ' the value is still stored, but other exceptions, such as
                    ' UnauthorizedAccessException, propagate.
                    If item.Exists = False Then
                        Try
                            'create directory if it doesn't exist
                            If item.Directory.Exists = False Then item.Directory.Create()
                            Using writer As StreamWriter = New StreamWriter(item.OpenWrite())
                                writer.Write("NULL")
                                writer.Close()
                            End Using
                        Catch ioEx As IOException
                        End Try
                    End If

                    ' Set Dependency
                    Dim dependency As System.Web.Caching.CacheDependency = New System.Web.Caching.CacheDependency(cachePath)

                    ' Store object to cache
                    If (Environment.OSVersion.Platform = PlatformID.Unix) Then

                        ' Mono on Linux/Unix - Caching doesn't support dependencies
                        webCache.Insert(key, value, dependency, System.Web.Caching.Cache.NoAbsoluteExpiration, expiration)

                    Else

                        ' All other cases.  Caching timeouts are fixed to ensure consistency between
                        ' running instances.                          
                        webCache.Insert(key, value, dependency, DateTime.UtcNow.AddMinutes(10), TimeSpan.Zero)

                    End If

                End If

            End If

        End Sub

        ''' <summary>
        ''' Clears the entire contents of the cache
        ''' </summary>
        Public Shared Sub ClearCache()

            Try

                ' Loop through cache files and flush each cache by filename
                Dim di As New DirectoryInfo(Utility.GetCachePath())
                ' Each marker file name becomes a section name, so "DOMAINS.cch" clears section
                ' "DOMAINS" and the shared ".cch" clears section "". Any exception, including a
                ' missing cache folder, is swallowed.
                For Each file In di.GetFiles("*.cch")

                    ' Clear each cache file
                    ClearCache(Path.GetFileNameWithoutExtension(file.Name))

                Next

            Catch
            End Try

        End Sub

        ''' <summary>
        ''' Clears a section of the cache
        ''' </summary>
        ''' <param name="cacheSection">Section of the cache to clear</param>
        Public Shared Sub ClearCache(ByVal cacheSection As String)

            If IsNothing(cacheSection) Then Throw New ArgumentNullException("cacheSection")

            Dim dirInfo As New DirectoryInfo(Utility.GetCachePath())

            Try

                ' Loop through cache files and flush each cache by filename
                For Each file In dirInfo.GetFiles(String.Format("{0}.cch", cacheSection))

                    ' Remove cache for section
                    Try
                        file.Delete()
                        Thread.Sleep(1)
                    Catch ioEx As IOException
                    Catch uaEx As UnauthorizedAccessException
                    End Try

                Next

            Catch
            End Try

            ' Clears trusted IP range cache
            If cacheSection.EndsWith("IPRANGE") Or cacheSection.EndsWith("IPBLOCK") Then SolneZa.SDK.Misc.Server.ClearTrustedIps()

        End Sub

        ''' <summary>
        ''' Clear SolneZa Web Services from the cache
        ''' </summary>
        ''' <param name="o">ServerId, Cache Section, Server Object List</param>
        Private Shared Sub ClearCache(ByVal o As Object)

            If Not o Is Nothing Then

                ' DirectCast throws InvalidCastException unless o is an Object array. Arrays not
                ' of length 3, or with any Nothing element, do nothing.
                Dim a() As Object = DirectCast(o, Object())
                If a.Length = 3 Then
                    If Not (a(0) Is Nothing Or a(1) Is Nothing Or a(2) Is Nothing) Then
                        If IsNumeric(a(0)) Then Dim i As Integer = CInt(a(0))
                        Dim cacheSection As String = CStr(a(1))
                        Dim servers As SolneZa.SDK.Objects.ObjectList = DirectCast(a(2), SolneZa.SDK.Objects.ObjectList)

                        ' Loop through servers and clear the cache 
                        For Each targetServer As SolneZa.SDK.Objects.Server In servers
                            ' Errors from one server are swallowed so the remaining servers are
                            ' still cleared.
                            Try
                                ' Clear service cache
                                targetServer.ServerUtilitiesService.ClearCache(cacheSection)
                            Catch
                            End Try
                        Next

                    End If
                End If

            End If

        End Sub

        ''' <summary>
        ''' Deletes an item from the cache
        ''' </summary>
        ''' <param name="key">Cache key to remove</param>
        Public Shared Sub DeleteValueFromCache(ByVal key As String)

            ' Removal runs even when caching is disabled, and removing an absent key does nothing.
            If IsNothing(key) Then Throw New ArgumentNullException("key")

            ' Remove from cache
            Initialise()
            webCache.Remove(key)

        End Sub

        ''' <summary>
        ''' Stores object to cache by file
        ''' </summary>
        ''' <param name="key">Cache key</param>
        ''' <param name="value">Object to Cache</param>
        Public Shared Sub StoreToFileCache(ByVal key As String, ByVal value As Object)

            If IsNothing(key) Then Throw New ArgumentNullException("key")
            If IsNothing(value) Then Throw New ArgumentNullException("value")
            If Not Directory.Exists(Utility.GetCachePath()) Then Directory.CreateDirectory(Utility.GetCachePath())

            ' FileMode.Create truncates an existing file for the same key. FileShare.ReadWrite
            ' lets a reader open the file while it is being written.
            Using fs = File.Open(GetFileCachePath(key), FileMode.Create, FileAccess.Write, FileShare.ReadWrite)

                Using writer As New StreamWriter(fs)
                    ' The file layout is the assembly-qualified type name on the first line,
                    ' followed by the XML body. GetFromFileCache reads it back in that order.
                    writer.WriteLine(value.[GetType]().AssemblyQualifiedName)
                    writer.Write(SolneZa.SDK.Misc.ObjectXml.ObjectToXml(value))
                    writer.Close()
                End Using

            End Using

        End Sub


        ''' <summary>
        ''' Gets an object from the cache
        ''' </summary>
        ''' <param name="key">Cache key</param>
        Public Shared Function GetFromFileCache(ByVal key As String) As Object
            ' By default a page parameter can be read only once, because the file is removed on
            ' read.
            Return GetFromFileCache(key, True)
        End Function

        ''' <summary>
        ''' Gets an object from the cache
        ''' </summary>
        ''' <param name="key">Cache key</param>
        Public Shared Function GetFromFileCache(ByVal key As String, ByVal removeFromCache As Boolean) As Object

            Dim filePath As String = GetFileCachePath(key)

            ' A missing file returns Nothing, the same result a caller sees for a parameter that
            ' was already read and removed.
            If Not File.Exists(filePath) Then Return Nothing

            Dim typeName As String = Nothing
            Dim value As String = Nothing

            Using fs = File.Open(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using reader As New StreamReader(fs)
                    typeName = reader.ReadLine()
                    value = reader.ReadToEnd()
                End Using
            End Using

            ' The file is deleted before deserialising, so if XmlToObject or the type lookup
            ' throws, the stored parameter is already gone.
            If removeFromCache Then File.Delete(filePath)
            ' Type.GetType with throwOnError True throws when the type named on the first line
            ' cannot be loaded, for example when its assembly is unavailable.
            Return SolneZa.SDK.Misc.ObjectXml.XmlToObject(value, Type.[GetType](typeName, True))

        End Function

        Public Shared Function GetCacheCount() As Long
            Initialise()
            ' HttpRuntime.Cache is shared by the whole application, so this count includes entries
            ' not stored by this class.
            Return webCache.Count
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Caching implementation based on MemoryCache
    ''' </summary>
    Private NotInheritable Class CachingFramework

#Region " Private Declarations "

        Private Shared itemCache As MemoryCache

        ''' <summary>
        ''' Internal Syncronization locking object
        ''' </summary>
        Private Shared aLock As New Object

        ''' <summary>
        ''' Internal configuration flag
        ''' </summary>
        Private Shared configuredFlag As Object = Nothing
#End Region


#Region " Private Methods "

        ''' <summary>
        ''' Tests to see if application is an http application
        ''' </summary>
        ''' <returns>Boolean</returns>
        Private Shared Function IsHttpContextAvailable() As Boolean

            Return HttpContext.Current IsNot Nothing

        End Function

        ''' <summary>
        ''' Reads Config File Setting to see if caching is enabled
        ''' </summary>
        ''' <returns>Boolean</returns>
        Public Shared Function IsConfigured() As Boolean

            ' Only read config when necessary
            If configuredFlag Is Nothing Then
                configuredFlag = Utility.AppSettings("Cache.Enabled").Equals("true", StringComparison.OrdinalIgnoreCase)
            End If

            Return CBool(configuredFlag)

        End Function

        ''' <summary>
        ''' Initializes caching system
        ''' </summary>
        Private Shared Sub Initialise()

            ' Always maintain cache reference
            If itemCache Is Nothing Then itemCache = MemoryCache.Default

        End Sub
#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Puts an object into the cache using a default time of 5 minutes
        ''' </summary>
        ''' <param name="key">Key used to reference the stored item</param>
        ''' <param name="value">Object to store</param>
        Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object)

            ' Store object to cache
            StoreToCache(key, value, New TimeSpan(0, 5, 0))

        End Sub

        Public Shared Function GetFromCache(ByVal key As String) As Object

            If IsNothing(key) Then

                ' Throw exception
                Throw New ArgumentNullException("key")

            Else

                ' Check configuration
                If IsConfigured = False Then Return Nothing

                ' Initialise Cache
                Initialise()

                ' Return object from cache
                Try
                    Return itemCache(key)
                Catch
                End Try

            End If

            Return Nothing

        End Function


        Public Shared Function IsInCache(ByVal key As String) As Boolean

            If IsNothing(key) Then Throw New ArgumentNullException("key")

            ' Check configuration
            If IsConfigured() = False Then Return False

            ' Initialise Cache
            Initialise()

            Return itemCache(key) IsNot Nothing

        End Function

        ''' <summary>
        ''' Puts an object into the cache for the given time span
        ''' </summary>
        ''' <param name="key">Key used to reference the stored item</param>
        ''' <param name="value">Object to store</param>
        ''' <param name="expiration">Object to specify the expiration time</param>
        Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object, ByVal expiration As TimeSpan)

            ' Check configuration
            If IsConfigured() Then

                ' Initialise Cache
                Initialise()

                If IsNothing(key) Then

                    ' Throw exception
                    Throw New ArgumentNullException("key")

                ElseIf IsNothing(expiration) Then

                    ' Throw exception
                    Throw New ArgumentNullException("expiration")

                Else

                    ' Remove item for existing objects
                    DeleteValueFromCache(key)

                    ' Cache per file 
                    Dim cachePath As String = Nothing
                    If key.IndexOf(":") <> -1 Then

                        ' Return cache path section
                        cachePath = Path.Combine(Utility.GetCachePath(), (key.Substring(0, key.IndexOf(":"))) + ".cch")

                    Else
                        cachePath = Path.Combine(Utility.GetCachePath(), ".cch")
                    End If

                    ' Store object to cache
                    Dim policy = New CacheItemPolicy
                    ' The entry expires once it has gone unread for the given span. With the
                    ' 5-minute default, an entry read every 4 minutes never expires.
                    policy.SlidingExpiration = expiration
                    itemCache.Add(key, value, policy)

                End If

            End If

        End Sub

        ''' <summary>
        ''' Clears the entire contents of the cache
        ''' </summary>
        Public Shared Sub ClearCache()

            Try

                ' Loop through cache files and flush each cache by filename
                Dim di As New DirectoryInfo(Utility.GetCachePath())
                For Each file In di.GetFiles("*.cch")

                    ' Clear each cache file
                    ClearCache(Path.GetFileNameWithoutExtension(file.Name))

                Next

            Catch
            End Try

        End Sub

        ''' <summary>
        ''' Clears a section of the cache
        ''' </summary>
        ''' <param name="cacheSection">Section of the cache to clear</param>
        Public Shared Sub ClearCache(ByVal cacheSection As String)

            If IsNothing(cacheSection) Then Throw New ArgumentNullException("cacheSection")

            Dim dirInfo As New DirectoryInfo(Utility.GetCachePath())

            Try

                ' Loop through cache files and flush each cache by filename
                For Each file In dirInfo.GetFiles(String.Format("{0}.cch", cacheSection))

                    ' Remove cache for section
                    Try
                        file.Delete()
                        Thread.Sleep(1)
                    Catch ioEx As IOException
                    Catch uaEx As UnauthorizedAccessException
                    End Try

                Next

            Catch
            End Try

            ' Clears trusted IP range cache
            If cacheSection.EndsWith("IPRANGE") Or cacheSection.EndsWith("IPBLOCK") Then SolneZa.SDK.Misc.Server.ClearTrustedIps()

            Try
                ' The keys are copied into a list before removal so the cache is not changed while
                ' it is being enumerated. Every key in MemoryCache.Default is removed, whatever
                ' the section.
                Dim keys As List(Of String) = (From x In itemCache Select x.Key).ToList

                For Each key In keys
                    ' Delete cache
                    itemCache.Remove(key)
                Next
            Catch
            End Try

        End Sub

        ''' <summary>
        ''' Clear SolneZa Web Services from the cache
        ''' </summary>
        ''' <param name="o">ServerId, Cache Section, Server Object List</param>
        Private Shared Sub ClearCache(ByVal o As Object)

            If Not o Is Nothing Then

                Dim a() As Object = DirectCast(o, Object())
                If a.Length = 3 Then
                    If Not (a(0) Is Nothing Or a(1) Is Nothing Or a(2) Is Nothing) Then
                        If IsNumeric(a(0)) Then Dim i As Integer = CInt(a(0))
                        Dim cacheSection As String = CStr(a(1))
                        Dim servers As SolneZa.SDK.Objects.ObjectList = DirectCast(a(2), SolneZa.SDK.Objects.ObjectList)

                        ' Loop through servers and clear the cache 
                        For Each targetServer As SolneZa.SDK.Objects.Server In servers
                            Try
                                ' Clear service cache
                                targetServer.ServerUtilitiesService.ClearCache(cacheSection)
                            Catch
                            End Try
                        Next

                    End If
                End If

            End If

        End Sub

        ''' <summary>
        ''' Deletes an item from the cache
        ''' </summary>
        ''' <param name="key">Cache key to remove</param>
        Public Shared Sub DeleteValueFromCache(ByVal key As String)

            If IsNothing(key) Then Throw New ArgumentNullException("key")

            ' Remove from cache
            Initialise()
            itemCache.Remove(key)

        End Sub

        ''' <summary>
        ''' Stores object to cache by file
        ''' </summary>
        ''' <param name="key">Cache key</param>
        ''' <param name="value">Object to Cache</param>
        Public Shared Sub StoreToFileCache(ByVal key As String, ByVal value As Object)

            If IsNothing(key) Then Throw New ArgumentNullException("key")
            If IsNothing(value) Then Throw New ArgumentNullException("value")
            If Not Directory.Exists(Utility.GetCachePath()) Then Directory.CreateDirectory(Utility.GetCachePath())

            Using fs = File.Open(GetFileCachePath(key), FileMode.Create, FileAccess.Write, FileShare.ReadWrite)

                Using writer As New StreamWriter(fs)
                    writer.WriteLine(value.[GetType]().AssemblyQualifiedName)
                    writer.Write(SolneZa.SDK.Misc.ObjectXml.ObjectToXml(value))
                    writer.Close()
                End Using

            End Using

        End Sub


        ''' <summary>
        ''' Gets an object from the cache
        ''' </summary>
        ''' <param name="key">Cache key</param>
        Public Shared Function GetFromFileCache(ByVal key As String) As Object
            Return GetFromFileCache(key, True)
        End Function

        ''' <summary>
        ''' Gets an object from the cache
        ''' </summary>
        ''' <param name="key">Cache key</param>
        Public Shared Function GetFromFileCache(ByVal key As String, ByVal removeFromCache As Boolean) As Object

            Dim filePath As String = GetFileCachePath(key)

            If Not File.Exists(filePath) Then Return Nothing

            Dim typeName As String = Nothing
            Dim value As String = Nothing

            Using fs = File.Open(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using reader As New StreamReader(fs)
                    typeName = reader.ReadLine()
                    value = reader.ReadToEnd()
                End Using
            End Using

            If removeFromCache Then File.Delete(filePath)
            Return SolneZa.SDK.Misc.ObjectXml.XmlToObject(value, Type.[GetType](typeName, True))

        End Function

        Public Shared Function GetCacheCount() As Long
            Initialise()
            Return itemCache.GetCount
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Builds the full path of a file cache entry inside the cache folder
    ''' </summary>
    ''' <param name="key">Cache key</param>
    Private Shared Function GetFileCachePath(ByVal key As String) As String
        Dim cacheRoot As String = Utility.GetCachePath()
        ' An empty cache path falls back to the current directory. Key "abc" maps to
        ' "<root>\abc.bin".
        Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(cacheRoot), ".", cacheRoot))
        Dim filePath As String = Path.GetFullPath(Path.Combine(basePath, String.Format("{0}.bin", key)))
        ' The trailing separator stops a sibling folder from passing the prefix test: with root
        ' "C:\cache", a path under "C:\cache2" would otherwise match.
        If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basePath &= Path.DirectorySeparatorChar
        ' Path.GetFullPath has already resolved any ".." in the key, so this prefix test rejects
        ' keys that point outside the cache folder, such as "../x", with ArgumentException.
        If Not filePath.StartsWith(basePath, StringComparison.Ordinal) Then Throw New ArgumentException("Invalid cache key", "key")
        Return filePath
    End Function

    ''' <summary>
    ''' Tests to see if cache is enabled
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Shared Function IsCacheEnabled() As Boolean
        ' The enabled flag comes from ClassicCache, the implementation every member of this facade
        ' uses.
        Return ClassicCache.IsConfigured()
    End Function

    ''' <summary>
    ''' Puts an object into the cache using a default time of 30 minutes
    ''' </summary>
    ''' <param name="key">Key used to reference the stored item</param>
    ''' <param name="value">Object to store</param>
    Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object)

        ' Store object to cache
        ClassicCache.StoreToCache(key, value, New TimeSpan(0, 30, 0))

    End Sub

    ''' <summary>
    ''' Gets a value from the cache by its key
    ''' </summary>
    ''' <param name="key">The cache key</param>
    Public Shared Function GetFromCache(ByVal key As String) As Object
        Return ClassicCache.GetFromCache(key)
    End Function

    ''' <summary>
    ''' Tests to see if an object is in cache
    ''' </summary>
    ''' <param name="key">The cache key to test</param>
    ''' <returns>Boolean</returns>
    Public Shared Function IsInCache(ByVal key As String) As Boolean
        Return ClassicCache.IsInCache(key)
    End Function

    ''' <summary>
    ''' Puts an object into the cache for the given time span
    ''' </summary>
    ''' <param name="key">Key used to reference the stored item</param>
    ''' <param name="value">Object to store</param>
    ''' <param name="expiration">Object to specify the expiration time</param>
    Public Shared Sub StoreToCache(ByVal key As String, ByVal value As Object, ByVal expiration As TimeSpan)
        ClassicCache.StoreToCache(key, value, expiration)
    End Sub

    ''' <summary>
    ''' Clears the entire contents of the cache
    ''' </summary>
    Public Shared Sub ClearCache()
        ClassicCache.ClearCache()

    End Sub

    ''' <summary>
    ''' Clears a section of the cache
    ''' </summary>
    ''' <param name="cacheSection">Section of the cache to clear</param>
    Public Shared Sub ClearCache(ByVal cacheSection As String)

        ClassicCache.ClearCache(cacheSection)

    End Sub

    ''' <summary>
    ''' Deletes an item from the cache
    ''' </summary>
    ''' <param name="key">Cache key to remove</param>
    Public Shared Sub DeleteValueFromCache(ByVal key As String)
        ClassicCache.DeleteValueFromCache(key)
    End Sub

    ''' <summary>
    ''' Stores data to the page parameter cache-store
    ''' </summary>
    Public Shared Sub StorePageParameter(ByVal key As String, ByVal value As Object)
        ' Page parameters are kept as files in the cache folder, independent of the in-memory
        ' cache and of the Cache.Enabled setting.
        ClassicCache.StoreToFileCache(key, value)
    End Sub

    ''' <summary>
    ''' Retrieves data from the page parameter cache-store
    ''' </summary>
    Public Shared Function GetPageParameter(ByVal key As String) As Object
        Return ClassicCache.GetFromFileCache(key)
    End Function

    ''' <summary>
    ''' Retrieves data from the page parameter cache-store
    ''' </summary>
    Public Shared Function GetPageParameter(ByVal key As String, removeParameter As Boolean) As Object
        Return ClassicCache.GetFromFileCache(key, removeParameter)
    End Function

    ''' <summary>
    '''  Returns a count of the number of items in cache
    ''' </summary>
    ''' <returns>Long</returns>
    Public Shared Function GetCacheCount() As Long
        ' The count covers the whole HttpRuntime cache, not only entries stored through this
        ' class.
        Return ClassicCache.GetCacheCount
    End Function

End Class
