Imports System.IO
Imports System.Threading
Imports System.Xml
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security
Imports SolneZa.WebServer

Partial Friend NotInheritable Class PublicWebService
  Inherits WebHostServiceBase

  Private _useOwnServer As Boolean = False
  Private WithEvents serverProcess As Process
  Private _serverShutdown As Boolean = False

  Public Overrides Sub Initialize(ParamArray args() As Object)
    Try
      MyBase.Initialize(args)

      ' Check useOwnServer setting
      Dim homePath As String = String.Empty

      If Not String.IsNullOrEmpty(Utility.AppSettings.Get(LocalStrings.amm(159421383))) Then
        Me._useOwnServer = CBool(Utility.AppSettings.Get(LocalStrings.amm(159421383)))
        If Me._useOwnServer Then
          homePath = Utility.AppSettings.Get(LocalStrings.amm(159421778))
          If Not String.IsNullOrEmpty(homePath) Then
            homePath = Path.GetFullPath(homePath)
          Else
            Throw New Exception(LocalStrings.amm(159406463))
          End If
        Else
          homePath = String.Empty
        End If
      End If

      Me._webRoot = Utility.AppSettings.Get(LocalStrings.amm(159443875))

      If Me._useOwnServer Then
        Me.IsAspx = True
        Me._virtualDir = MonitorConfiguration.ThisServer.PublicVirtualDirectory.TrimEnd("/"c) & LocalStrings.amm(159406352)
      Else
        Me._virtualDir = MonitorConfiguration.ThisServer.PublicVirtualDirectory
      End If

      Dim copyPath As String

      Select Case Misc.Server.GetCurrentOperatingSystem()
        Case Objects.OperatingSystem.Windows

          copyPath = LocalStrings.amm(159442413)

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428548))) Then
            copyPath = LocalStrings.amm(159428548)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath)) Then
            File.Copy(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159442328)), True)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428600))) Then
            File.Copy(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428600)), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428506)), True)
          End If

        Case Objects.OperatingSystem.Linux

          copyPath = LocalStrings.amm(159442141)

          If Utility.GetMonoVersion() >= New Version(LocalStrings.amm(159444539)) Then
            copyPath = LocalStrings.amm(159428512)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428188))) Then
            copyPath = LocalStrings.amm(159428188)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath)) Then
            Dim contents As String = File.ReadAllText(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath))

            If contents.IndexOf(LocalStrings.amm(159428214)) <> -1 Then
              contents = contents.Replace(LocalStrings.amm(159428201), String.Empty)
              File.WriteAllText(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath), contents)
            End If

            File.Copy(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), copyPath), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159442328)), True)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428324))) Then
            File.Copy(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428324)), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428506)), True)
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428228))) Then
            If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428262))) Then
              File.Delete(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428262)))
            End If

            File.Move(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428228)), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159428262)))
          End If

          If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159424837))) Then
            If File.Exists(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159424788))) Then
              File.Delete(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159424788)))
            End If

            File.Move(Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159424837)), Path.Combine(Utility.AppSettings(LocalStrings.amm(159443875)), LocalStrings.amm(159424788)))
          End If

      End Select

      If Directory.Exists(Me._webRoot) Then
        Dim touchFilePath As String = Path.Combine(Me._webRoot, LocalStrings.amm(159424824))
        If Not File.Exists(touchFilePath) Then
          File.Create(touchFilePath).Close()
        End If
      End If

      Dim httpConfigPath As String = Misc.FileSystem.FixAbsolutePath(Path.GetFullPath(Me._webRoot), Misc.Server.GetCurrentOperatingSystem()) & LocalStrings.amm(159442328)

      If File.Exists(httpConfigPath) Then
        Dim configFile As New XmlSettingsFile(httpConfigPath)
        configFile.SetValue(LocalStrings.amm(159406340), homePath)

        If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159424978))) Then
          configFile.SetValue(LocalStrings.amm(159424978), Utility.AppSettings(LocalStrings.amm(159424978)))
        End If
        If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159427503))) Then
          configFile.SetValue(LocalStrings.amm(159427503), Utility.AppSettings(LocalStrings.amm(159427503)))
        End If
        If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159425020))) Then
          configFile.SetValue(LocalStrings.amm(159425020), Utility.AppSettings(LocalStrings.amm(159425020)))
        End If
        If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux AndAlso Utility.GetMonoVersion() >= New Version(LocalStrings.amm(159424915)) Then
          configFile.SetValue(LocalStrings.amm(159424901), LocalStrings.amm(159433741))
        Else
          If File.Exists(LocalStrings.amm(159424952)) Then
            File.Delete(LocalStrings.amm(159424952))
          End If

          configFile.SetValue(LocalStrings.amm(159424901), LocalStrings.amm(159443909))
        End If

        configFile.RemoveValues(LocalStrings.amm(159424636))
        If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159424636))) Then
          configFile.SetValue(LocalStrings.amm(159424636), Utility.AppSettings(LocalStrings.amm(159424636)))
        End If
        configFile.RemoveValues(LocalStrings.amm(159427565))
        If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159427565))) Then
          configFile.SetValue(LocalStrings.amm(159427565), Utility.AppSettings(LocalStrings.amm(159427565)))
        End If

        configFile.SetValue(LocalStrings.amm(159427417), Utility.GetSharedPath())
        configFile.SetValue(LocalStrings.amm(159427440), Misc.FileSystem.FixAbsolutePath(Path.GetFullPath(Path.Combine(Utility.GetLogPath(), LocalStrings.amm(159424528))), Misc.Server.GetCurrentOperatingSystem()))
        If Not Directory.Exists(configFile.GetValue(LocalStrings.amm(159427440))) Then
          Directory.CreateDirectory(configFile.GetValue(LocalStrings.amm(159427440)))
        End If
        configFile.SetValue(LocalStrings.amm(159427438), Utility.GetCachePath())
        configFile.SetValue(LocalStrings.amm(159427334), Utility.GetTempPath())
        configFile.SetValue(LocalStrings.amm(159427391), Utility.GetDatabasePath())
        configFile.SetValue(LocalStrings.amm(159427536), Utility.GetBackupPath())
        configFile.SetValue(LocalStrings.amm(159424519), MonitorConfiguration.ThisServerId.ToString())

        Dim addUser As Boolean = False
        Dim credentials As New XmlField()
        Dim userName As String = Utility.GetDatabaseValue(LocalStrings.amm(159424568))
        Dim fileName As String = String.Format(LocalStrings.amm(159430054), userName)

        If File.Exists(fileName) Then
          credentials.LoadFromFile(fileName)
          userName = credentials.GetValue(LocalStrings.amm(159424722)).ToString()
        ElseIf Not Misc.Server.GetDomain().Equals(Environment.MachineName, StringComparison.InvariantCultureIgnoreCase) Then
          userName &= LocalStrings.amm(159434401) & Misc.Random.RandomString(10, True, True)
        End If

        If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
          If String.IsNullOrEmpty(CStr(credentials.GetValue(LocalStrings.amm(159424722)))) OrElse Not Misc.Windows.AccountExists(CStr(credentials.GetValue(LocalStrings.amm(159424722)))) Then
            LogManager.Write(String.Format(LocalStrings.amm(159424712), userName), SolneZa.Interfaces.Logging.LogType.Information)

            Dim password As String = Misc.Random.RandomString(20)

            If Misc.Windows.CreateAccount(userName, password, Misc.Windows.GetGuestGroup(), LocalStrings.amm(159424746), True) Then
              credentials.SetValue(LocalStrings.amm(159424722), userName)
              credentials.SetValue(LocalStrings.amm(159424673), Encryption.EncryptString128Bit(password))
              credentials.SaveToFile(fileName)

              LogManager.Write(String.Format(LocalStrings.amm(159425374), userName), SolneZa.Interfaces.Logging.LogType.Information)

              addUser = True
            Else
              LogManager.Write(String.Format(LocalStrings.amm(159425390), userName), SolneZa.Interfaces.Logging.LogType.Error)
            End If
          Else
            addUser = True
          End If
        Else
          addUser = True
        End If

        If Not Directory.Exists(Path.Combine(Me._webRoot, LocalStrings.amm(159425318))) Then
          Directory.CreateDirectory(Path.Combine(Me._webRoot, LocalStrings.amm(159425318)))
        End If

        If addUser AndAlso Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
          Dim webRootInfo As New DirectoryInfo(Me._webRoot)
          Dim security As DirectorySecurity = webRootInfo.GetAccessControl()
          Dim hasAccessRule As Boolean = False

          Dim accountDomain As String = Misc.Server.GetDomain()

          Dim newAccount As String = String.Format(LocalStrings.amm(159425323), accountDomain, userName)

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425497), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425433), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' Now lets make sure our internal database directory has the proper permissions set for the newly created user

          webRootInfo = New DirectoryInfo(configFile.GetValue(LocalStrings.amm(159427391)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425101), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425032), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' And our temp directory

          webRootInfo = New DirectoryInfo(configFile.GetValue(LocalStrings.amm(159427334)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425275), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425210), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' And the cache directory
          webRootInfo = New DirectoryInfo(configFile.GetValue(LocalStrings.amm(159427438)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425897), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425835), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' And the directory below the log path
          webRootInfo = New DirectoryInfo(configFile.GetValue(LocalStrings.amm(159427440)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425945), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425624), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' And shared path
          webRootInfo = New DirectoryInfo(configFile.GetValue(LocalStrings.amm(159427417)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425551), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.ReadAndExecute, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.ReadAndExecute, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159425736), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          ' And the current directory
          webRootInfo = New DirectoryInfo(Directory.GetCurrentDirectory())
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159425721), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.Read, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.Read, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159426405), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

          webRootInfo = New DirectoryInfo(Environment.GetEnvironmentVariable(LocalStrings.amm(159426517)))
          security = webRootInfo.GetAccessControl()
          hasAccessRule = False

          For Each rule As AuthorizationRule In security.GetAccessRules(True, False, GetType(NTAccount))
            If rule.IdentityReference.Value.Equals(newAccount, StringComparison.OrdinalIgnoreCase) Then
              hasAccessRule = True
              Exit For
            End If
          Next

          If Not hasAccessRule Then
            LogManager.Write(String.Format(LocalStrings.amm(159426526), newAccount), SolneZa.Interfaces.Logging.LogType.Information)

            Dim accessRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim inheritRule As New FileSystemAccessRule(newAccount, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            security.AddAccessRule(accessRule)
            security.AddAccessRule(inheritRule)

            webRootInfo.SetAccessControl(security)

            LogManager.Write(String.Format(LocalStrings.amm(159426437), newAccount), SolneZa.Interfaces.Logging.LogType.Information)
          End If

        ElseIf addUser AndAlso Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux AndAlso Misc.Linux.IsRoot() Then
          If Not (If(Environment.GetEnvironmentVariable(LocalStrings.amm(159441190)) Is Nothing, False, Environment.GetEnvironmentVariable(LocalStrings.amm(159441190)).Equals(LocalStrings.amm(159438650), StringComparison.InvariantCultureIgnoreCase))) Then
            Misc.Linux.SetDirectoryOwner(Me._webRoot, Environment.GetEnvironmentVariable(LocalStrings.amm(159435327)), True)
            Misc.Linux.SetDirectoryOwner(configFile.GetValue(LocalStrings.amm(159427440)), Environment.GetEnvironmentVariable(LocalStrings.amm(159435327)), True)
            Misc.Linux.SetDirectoryOwner(Utility.GetCachePath(), Environment.GetEnvironmentVariable(LocalStrings.amm(159435327)), True)
            Misc.Linux.SetDirectoryOwner(Utility.GetDatabasePath(), Environment.GetEnvironmentVariable(LocalStrings.amm(159435327)), True)
          End If
        End If

        If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
          Dim domain As String = Misc.Server.GetDomain()
          Me.SetIdentity(CStr(credentials.GetValue(LocalStrings.amm(159424722))), Encryption.DecryptString128Bit(CStr(credentials.GetValue(LocalStrings.amm(159424673)))), domain)
        End If

        ' Get database information
        Dim databaseId As String

        If File.Exists(LocalStrings.amm(159446316)) Then
          Dim database As New XmlField()
          database.LoadFromFile(LocalStrings.amm(159446316))

          Dim prefix As String = CStr(database.GetValue(LocalStrings.amm(159442620)))

          configFile.SetValue(LocalStrings.amm(159442526), database.GetValue(LocalStrings.amm(159422790)).ToString())
          configFile.SetValue(String.Format(LocalStrings.amm(159442674), prefix), database.GetValue(LocalStrings.amm(159422740), String.Empty).ToString())
          configFile.SetValue(String.Format(LocalStrings.amm(159423098), prefix), database.GetValue(LocalStrings.amm(159422754), LocalStrings.amm(159433741)).ToString())
          configFile.SetValue(LocalStrings.amm(159423024), String.Empty)
          configFile.SetValue(LocalStrings.amm(159424519), LocalStrings.amm(159434755))
        ElseIf File.Exists(LocalStrings.amm(159442922)) Then
          Dim database As New XmlField()
          database.LoadFromFile(LocalStrings.amm(159442922))

          databaseId = CStr(database.GetValue(LocalStrings.amm(159442620)))

          configFile.SetValue(LocalStrings.amm(159442526), Utility.AppSettings(LocalStrings.amm(159442526)))
          configFile.SetValue(String.Format(LocalStrings.amm(159442674), databaseId), Utility.AppSettings(String.Format(LocalStrings.amm(159442674), databaseId)))
          configFile.SetValue(String.Format(LocalStrings.amm(159423098), databaseId), Utility.AppSettings(String.Format(LocalStrings.amm(159423098), databaseId)))
          configFile.SetValue(LocalStrings.amm(159423024), Utility.AppSettings.Get(LocalStrings.amm(159423024)))
        Else
          Dim db As SolneZa.Interfaces.Database.IDatabaseProvider = DatabaseManager.CreateDatabaseManager()
          databaseId = db.DatabaseEngineId
          db.Disconnect()

          configFile.SetValue(LocalStrings.amm(159442526), Utility.AppSettings(LocalStrings.amm(159442526)))
          configFile.SetValue(String.Format(LocalStrings.amm(159442674), databaseId), Utility.AppSettings(String.Format(LocalStrings.amm(159442674), databaseId)))
          configFile.SetValue(String.Format(LocalStrings.amm(159423098), databaseId), Utility.AppSettings(String.Format(LocalStrings.amm(159423098), databaseId)))
          configFile.SetValue(LocalStrings.amm(159423024), Utility.AppSettings.Get(LocalStrings.amm(159423024)))
        End If

        Me._realm = MonitorConfiguration.ThisServer.ControlPanelRealm

        configFile.RemoveValues(LocalStrings.amm(159426164))
        configFile.RemoveValues(LocalStrings.amm(159426156))

        configFile.SetValue(LocalStrings.amm(159426164), MonitorConfiguration.ThisServer.ControlPanelLogOutUrl)

        If MonitorConfiguration.ThisServer.ControlPanelEnableBasicAuth Then
          configFile.SetValue(LocalStrings.amm(159426156), String.Format(LocalStrings.amm(159426050), MonitorConfiguration.ThisServer.PublicVirtualDirectory))
        Else
          configFile.SetValue(LocalStrings.amm(159426156), String.Empty)
        End If

        If Utility.AppSettings.Get(LocalStrings.amm(159427151)) IsNot Nothing Then
          configFile.SetValue(LocalStrings.amm(159427151), Utility.AppSettings.Get(LocalStrings.amm(159427151)))
        Else
          configFile.RemoveValues(LocalStrings.amm(159427151))
        End If

        ' Save the config
        configFile.Save()

        If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux Then
          Dim content As String = Misc.FileSystem.ReadAllText(httpConfigPath)
          content = content.Replace(LocalStrings.amm(159426095), String.Empty)

          File.WriteAllText(httpConfigPath, content)
        End If

        ' Remove empty folders
        Dim moduleContainer As New DirectoryInfo(Path.Combine(Me._webRoot, LocalStrings.amm(159406386)))

        If moduleContainer.Exists Then
          Dim modules As DirectoryInfo() = moduleContainer.GetDirectories()

          For Each modOwner As DirectoryInfo In modules
            Dim installedgame As DirectoryInfo() = modOwner.GetDirectories()

            For Each serviceDir As DirectoryInfo In installedgame
              If serviceDir.GetFiles(LocalStrings.amm(159437002), SearchOption.AllDirectories).Length = 0 Then
                serviceDir.Delete(True)
              End If
            Next

            If modOwner.GetFiles(LocalStrings.amm(159437002), SearchOption.AllDirectories).Length = 0 Then
              modOwner.Delete(True)
            End If
          Next
        End If

        Dim officialModulesFolder As New DirectoryInfo(Path.Combine(Path.Combine(Me._webRoot, LocalStrings.amm(159406380)), LocalStrings.amm(159406546)))
        If officialModulesFolder.Exists Then
          For Each modOwner As DirectoryInfo In officialModulesFolder.GetDirectories()
            If modOwner.GetFiles(LocalStrings.amm(159437002), SearchOption.AllDirectories).Length = 0 Then
              modOwner.Delete(True)
            End If
          Next
        End If

        ' Delete all files and folders in the folder created above
        Dim modulesWebRootInfo As New DirectoryInfo(Path.Combine(Me._webRoot, LocalStrings.amm(159425318)))
        If modulesWebRootInfo.Exists Then
          For Each moduleFile As FileInfo In modulesWebRootInfo.GetFiles(LocalStrings.amm(159437002), SearchOption.AllDirectories)
            Try
              moduleFile.Delete()
            Catch
            End Try
          Next

          For Each dir As DirectoryInfo In modulesWebRootInfo.GetDirectories()
            Try
              dir.Delete(True)
            Catch
            End Try
          Next
        End If

        Dim taskroot As New DirectoryInfo(Path.Combine(Me._webRoot, LocalStrings.amm(159406538)))
        If taskroot.Exists Then
          For Each serviceDir As DirectoryInfo In taskroot.GetDirectories()
            Dim iniFile As New FileInfo(Path.Combine(serviceDir.FullName, LocalStrings.amm(159406565)))
            If iniFile.Exists Then
              iniFile.LastWriteTimeUtc = Now.ToUniversalTime()
            End If
          Next
        End If
      End If

      Dim fastcgiConfigPath As String = Misc.FileSystem.FixAbsolutePath(Path.GetFullPath(Me._webRoot), Misc.Server.GetCurrentOperatingSystem()) & LocalStrings.amm(159422570)

      If File.Exists(LocalStrings.amm(159422570)) Then
        File.Copy(LocalStrings.amm(159422570), fastcgiConfigPath, True)
      ElseIf File.Exists(fastcgiConfigPath) Then
        File.Delete(fastcgiConfigPath)
      End If
    Catch ex As Exception
      LogManager.WriteError(ex)
    End Try
  End Sub

  Protected Overrides Sub Authenticate(ByVal sender As Object, ByRef e As AuthenticateEventArgs)
    Dim em As String

    Try
      em = LocalStrings.amm(159426205)

      If Not String.IsNullOrEmpty(e.QueryString(LocalStrings.amm(159426190))) AndAlso e.QueryString(LocalStrings.amm(159426190)) = LocalStrings.amm(159438650) AndAlso (e.User = LocalStrings.amm(159426237) And e.Password = LocalStrings.amm(159426237)) Then
        e.IsAuthenticated = True
        Exit Sub
      End If

      If String.IsNullOrEmpty(e.User) Then
        e.IsAuthenticated = False
        e.PromptAgain = True
        e.ErrorMessage = em
        Exit Sub
      End If

      Dim u As Objects.User = Objects.User.GetUserByUserName(e.User)

      If u IsNot Nothing AndAlso u.Status = Objects.UserStatus.Active AndAlso u.UserName.Equals(e.User, StringComparison.InvariantCultureIgnoreCase) AndAlso e.Password = u.Password Then
        e.IsAuthenticated = True
      Else
        e.IsAuthenticated = False
        e.PromptAgain = True
        e.ErrorMessage = em
      End If
    Catch ex As Exception
      LogManager.WriteError(ex)
    End Try
  End Sub

  Public Overrides Sub Start()
    If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows OrElse Not Me._useOwnServer OrElse (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable(LocalStrings.amm(159435291))) AndAlso Environment.GetEnvironmentVariable(LocalStrings.amm(159435291)).ToLower() = LocalStrings.amm(159438650)) Then
      MyBase.Start()
    Else
      If String.IsNullOrEmpty(Environment.GetEnvironmentVariable(LocalStrings.amm(159435291))) OrElse Environment.GetEnvironmentVariable(LocalStrings.amm(159435291)).ToLower() <> LocalStrings.amm(159438650) Then
        ' Start our process
        startProcess()
      End If

      Me._status = SolneZa.Interfaces.Server.ServiceStatus.Running
    End If

    Try
      If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
        Thread.Sleep(1000)
        Dim site As String = String.Format(LocalStrings.amm(159426220), MonitorConfiguration.ThisServer.PrimaryIp, MonitorConfiguration.ThisServer.StandardPort) & Me._virtualDir.TrimEnd("/"c) & LocalStrings.amm(159406486)

        Dim client As New Misc.WebClient()
        client.DownloadData(site)
      End If
    Catch
    End Try
  End Sub

  Private Sub startProcess()
    killExistingProcess()
    _serverShutdown = False
    serverProcess = New Process()

    serverProcess.EnableRaisingEvents = True
    serverProcess.StartInfo.FileName = LocalStrings.amm(159406526)
    serverProcess.StartInfo.Arguments = LocalStrings.amm(159406499)
    serverProcess.StartInfo.UseShellExecute = False

    If Not serverProcess.StartInfo.EnvironmentVariables.ContainsKey(LocalStrings.amm(159406149)) Then
      serverProcess.StartInfo.EnvironmentVariables.Add(LocalStrings.amm(159406149), CStr(IIf(MonitorConfiguration.ThisServer.BindAllIps, LocalStrings.amm(159435951), MonitorConfiguration.ThisServer.PrimaryIp)))
    End If

    If Not serverProcess.StartInfo.EnvironmentVariables.ContainsKey(LocalStrings.amm(159423899)) Then
      serverProcess.StartInfo.EnvironmentVariables.Add(LocalStrings.amm(159423899), Environment.GetEnvironmentVariable(LocalStrings.amm(159423899)))
    End If

    If Not serverProcess.StartInfo.EnvironmentVariables.ContainsKey(LocalStrings.amm(159435373)) Then
      serverProcess.StartInfo.EnvironmentVariables.Add(LocalStrings.amm(159435373), Environment.GetEnvironmentVariable(LocalStrings.amm(159435373)))
    End If

    If Not serverProcess.StartInfo.EnvironmentVariables.ContainsKey(LocalStrings.amm(159435707)) Then
      serverProcess.StartInfo.EnvironmentVariables.Add(LocalStrings.amm(159435707), Environment.GetEnvironmentVariable(LocalStrings.amm(159435707)))
    End If

    serverProcess.Start()
    File.WriteAllText(LocalStrings.amm(159406152), serverProcess.Id.ToString())
  End Sub

  Private Sub killExistingProcess()
    If File.Exists(LocalStrings.amm(159406152)) Then
      Dim internalPid As Integer = 0

      Try
        internalPid = CInt(File.ReadAllText(LocalStrings.amm(159406152)))
      Catch
      End Try

      If internalPid > 0 Then
        Process.Start(LocalStrings.amm(159406189), String.Format(LocalStrings.amm(159406102), internalPid)).WaitForExit()
        File.Delete(LocalStrings.amm(159406152))
        Thread.Sleep(500)
        _serverShutdown = True
      End If
    End If
  End Sub

  Public Overrides Sub [Stop]()
    If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows OrElse Not Me._useOwnServer OrElse (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable(LocalStrings.amm(159435291))) AndAlso Environment.GetEnvironmentVariable(LocalStrings.amm(159435291)).ToLower() = LocalStrings.amm(159438650)) Then
      MyBase.[Stop]()
    Else
      If String.IsNullOrEmpty(Environment.GetEnvironmentVariable(LocalStrings.amm(159435291))) OrElse Environment.GetEnvironmentVariable(LocalStrings.amm(159435291)).ToLower() <> LocalStrings.amm(159438650) Then
        killExistingProcess()
      End If

      Me._status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
    End If
  End Sub

  Private Sub serverProcess_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles serverProcess.Exited
    If Not _serverShutdown Then
      startProcess()
    End If
  End Sub

  Partial Private NotInheritable Class XmlSettingsFile
    Private _filePath As String
    Private _document As XmlDocument
    Private _rootNode As XmlNode
    Private _settingsNode As XmlNode

    Public Sub New(ByVal filePath As String)
      _filePath = filePath
      _document = New XmlDocument()
      _document.Load(_filePath)
      _rootNode = _document.SelectSingleNode(LocalStrings.amm(159427659))
      If _rootNode Is Nothing Then
        Throw New Exception(LocalStrings.amm(159427613))
      End If
      _settingsNode = _rootNode.SelectSingleNode(LocalStrings.amm(159427627))
      If _settingsNode Is Nothing Then
        Throw New Exception(LocalStrings.amm(159427827))
      End If
    End Sub

    Public Overrides Function ToString() As String
      Dim writer As New StringWriter()
      Try
        _document.Save(writer)
        writer.Flush()
        Dim text As String = writer.ToString()
        writer.Close()
        Return text.Replace(LocalStrings.amm(159428479), String.Empty)
      Finally
        CType(writer, IDisposable).Dispose()
      End Try
    End Function
  End Class
End Class
