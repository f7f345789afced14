-- Emulator.sql: schema and seed data of the control panel database (MariaDB).
-- The provider runs this file on an empty database (201 MySqlManager.ImportDatabaseIfEmpty),
-- deploy/db.sh loads it with the mariadb client the same way. Plain statements ending in
-- a semicolon, no DELIMITER blocks.
-- Table and column names are those the code uses. Where the code hides or lacks a name these
-- are chosen here: User = tc_users, Role = tc_roles, RolePermission = SolneZa_RolePermissions,
-- ScriptEngine = ScriptEngines, UserControl = UserControls, UserMessage = UserMessages,
-- UserPackage = tblUserPackages, UserWidget = UserWidgets, Language tables = Languages,
-- LanguageColumns, LanguagePages, LanguagePageCategories, LanguageStrings, LanguageDefaultStrings,
-- FileServer = FileServers, FileProvider = FileProviders.
-- Every object table has the XML column app_data.

CREATE TABLE `CoreSecurityPermissions` (
  `PermissionId` INT NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `Name` TEXT NULL,
  `CategoryId` INT NULL,
  `RequiredPermissions` TEXT NULL,
  `RequiredPermissionsWhenRoleOwner` TEXT NULL,
  `PermissionTypeId` INT NULL,
  `TopLevelOnly` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `PermissionId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CustomMailTemplates` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `TemplateId` INT NOT NULL,
  `DefaultTemplateId` INT NULL,
  `UserId` INT NOT NULL,
  `TypeId` INT NULL,
  `DefaultVariableSources` TEXT NULL,
  `Name` TEXT NULL,
  `IsCustom` INT NULL,
  `Enabled` INT NULL,
  `TopLevelOnly` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `TemplateId`, `UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CustomVariables` (
  `Source` VARCHAR(100) NOT NULL,
  `SourceId` VARCHAR(100) NOT NULL,
  `VariableId` INT NOT NULL,
  `Name` TEXT NULL,
  `DefaultValue` TEXT NULL,
  `IsNumeric` INT NULL,
  `ViewOrder` INT NULL,
  `PreserveValue` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`Source`, `SourceId`, `VariableId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `DataSourceFields` (
  `ClassName` VARCHAR(100) NOT NULL,
  `FieldName` VARCHAR(100) NOT NULL,
  `AssemblyName` TEXT NULL,
  `HeaderText` TEXT NULL,
  `ColumnType` INT NULL,
  `IsDefault` INT NULL,
  `ViewOrder` INT NULL,
  `TemplateClass` TEXT NULL,
  `RequiredPermissions` TEXT NULL,
  `Arguments` TEXT NULL,
  `Arguments2` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ClassName`, `FieldName`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `FileOptions` (
  `GameId` INT NOT NULL,
  `Enabled` INT NULL,
  `UnCompressPath` TEXT NULL,
  `Server` TEXT NULL,
  `CmdLine` TEXT NULL,
  `FtpCmdLine` TEXT NULL,
  `CustomCmdLine` TEXT NULL,
  `PassiveCmdLine` TEXT NULL,
  `CustomCmdLineParameterSelection` INT NULL,
  `ServerSetupOptions` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameFiles` (
  `OperatingSystem` INT NULL,
  `GameId` INT NOT NULL,
  `FileId` INT NOT NULL,
  `ModId` INT NULL,
  `RelativePath` TEXT NULL,
  `Description` TEXT NULL,
  `ViewOrder` INT NULL,
  `ValueTable` TEXT NULL,
  `ConfigEditor` INT NULL,
  `ReadValues` INT NULL,
  `HideReadFailureMessage` INT NULL,
  `UpdateAutomatically` INT NULL,
  `HidePath` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`FileId`, `GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameGeneralConfig` (
  `GameId` INT NOT NULL,
  `ServiceId` INT NOT NULL,
  `StartOnCPU0` INT NULL,
  `InteractWithDesktop` INT NULL,
  `DFTCFGIcon` INT NULL,
  `EnableLogViewer` INT NULL,
  `LogExtensions` TEXT NULL,
  `BrandedText` TEXT NULL,
  `AddSpaceToBrandedText` INT NULL,
  `BrandedTextAtEnd` INT NULL,
  `BrandedTextRegularExpression` TEXT NULL,
  `BrandedTextRegExCaseInsensitive` INT NULL,
  `StopDelay` INT NULL,
  `UserScheduledTasksLimit` INT NULL,
  `UserScheduledMinTimeInterval` INT NULL,
  `ForceConfigEditor` INT NULL,
  `CollapseModGroups` INT NULL,
  `ReuseKeysOnIP` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `ServiceId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameHosting_Games` (
  `GameId` INT NOT NULL,
  `IsVoiceServer` INT NULL,
  `OperatingSystem` INT NULL,
  `Name` TEXT NULL,
  `ServiceNameFromQuery` INT NULL,
  `ExcludeFromLoadBalancing` INT NULL,
  `ShortName` TEXT NULL,
  `QueryProtocol` TEXT NULL,
  `EnableCommunityImages` INT NULL,
  `RConProtocol` INT NULL,
  `RConCommands` TEXT NULL,
  `PrivateRuleName` TEXT NULL,
  `PrivateRuleValue` TEXT NULL,
  `ExcludeRules` TEXT NULL,
  `HostNameRule` TEXT NULL,
  `MapRule` TEXT NULL,
  `SlotsRule` TEXT NULL,
  `ShowInCreateList` INT NULL,
  `IsTemplate` INT NULL,
  `MinSlots` INT NULL,
  `MaxSlots` INT NULL,
  `DefaultSlots` INT NULL,
  `CustomHomeView` TEXT NULL,
  `CustomStatusView` TEXT NULL,
  `BackgroundImage` TEXT NULL,
  `JoinUrl` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameQueryMonitoring` (
  `GameId` INT NOT NULL,
  `QueryInterval` INT NULL,
  `QueryIntervalRetry` INT NULL,
  `EnableQueryFailureDetection` INT NULL,
  `QueryFailureActions` INT NULL,
  `QueryFailureMaxAllowed` INT NULL,
  `QueryFailureMaxAllowedActions` INT NULL,
  `EnableSlotDetection` INT NULL,
  `SlotDetectionActions` INT NULL,
  `SlotDetectionAdditionalSlots` INT NULL,
  `EnablePrivateDetection` INT NULL,
  `PrivateDetectionActions` INT NULL,
  `EnableBrandDetection` INT NULL,
  `BrandDetectionActions` INT NULL,
  `EnableRuleDetection` INT NULL,
  `Rules` TEXT NULL,
  `EnableStats` INT NULL,
  `EnableLiveStats` INT NULL,
  `StatsInterval` INT NULL,
  `StatsDetailedMaxDays` INT NULL,
  `StatsHistoricalMaxDays` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameSteamConfigs` (
  `GameId` INT NOT NULL,
  `ServiceId` INT NULL,
  `EnableSteamUpdateTool` INT NULL,
  `SteamGameType` TEXT NULL,
  `SteamStoreGameId` INT NULL,
  `Validate` INT NULL,
  `ExtraCommandLineOptions` TEXT NULL,
  `SteamAcount` TEXT NULL,
  `WorkshopAcount` TEXT NULL,
  `WorkshopEnabled` INT NULL,
  `DeleteSteamAppsOnFirstWorkshopError` INT NULL,
  `WorkshopCollectionsEnabled` INT NULL,
  `WorkshopInstalledIcon` INT NULL,
  `WorkshopUpdatableIcon` INT NULL,
  `WorkshopStopService` INT NULL,
  `WorkshopSkipDownload` INT NULL,
  `WorkshopFileIdFormat` TEXT NULL,
  `WorkshopFileIdSeparator` TEXT NULL,
  `SteamDownloadRetries` INT NULL,
  `StoreBackgrounds` TEXT NULL,
  `UseStoreBackgrounds` INT NULL,
  `SteamPassword` TEXT NULL,
  `WorkshopPassword` TEXT NULL,
  `ExecuteAfterCreate` INT NULL,
  `RunAsServiceUser` INT NULL,
  `AllowUnlistedSearch` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameTemplates` (
  `GameId` INT NOT NULL,
  `TemplateKey` VARCHAR(100) NOT NULL,
  `TemplateGameId` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `TemplateKey`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameTextConsoles` (
  `GameId` INT NOT NULL,
  `ManagedInput` INT NULL,
  `ManagedOutput` INT NULL,
  `StopCommands` TEXT NULL,
  `WaitForExit` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameTrackerConfigs` (
  `GameId` INT NOT NULL,
  `TeamSpeakId` INT NOT NULL,
  `EnableIntegration` INT NULL,
  `AutoSubmit` INT NULL,
  `AutoSubmitPrivate` INT NULL,
  `ManualSubmit` INT NULL,
  `GameTrakerGameId` TEXT NULL,
  `Display560x90` INT NULL,
  `Display350x20` INT NULL,
  `Display160` INT NULL,
  `DisplayHtml` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `TeamSpeakId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameUpdates` (
  `GameId` INT NOT NULL,
  `UpdateId` INT NOT NULL,
  `UpdateName` TEXT NULL,
  `ImageUrl` TEXT NULL,
  `GroupName` TEXT NULL,
  `Comments` TEXT NULL,
  `DefaultInstall` INT NULL,
  `UserAccess` INT NULL,
  `ResellerAccess` INT NULL,
  `SubAdminAccess` INT NULL,
  `Reinstallable` INT NULL,
  `WindowsFileName` TEXT NULL,
  `LinuxFileName` TEXT NULL,
  `ExtractPath` TEXT NULL,
  `ViewOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `UpdateId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GamesFastDL` (
  `GameId` INT NOT NULL,
  `Enabled` INT NULL,
  `RelativeRootDirectory` TEXT NULL,
  `UrlExpression` TEXT NULL,
  `Files` TEXT NULL,
  `ExcludeFiles` TEXT NULL,
  `SyncCreate` INT NULL,
  `AutoSync` INT NULL,
  `CompressFiles` INT NULL,
  `MaxCompressSize` INT NULL,
  `CompressFormat` TEXT NULL,
  `DiskSpaceMB` INT NULL,
  `RequiresHttps` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguagePageIcons` (
  `LangID` VARCHAR(100) NOT NULL,
  `IconID` INT NOT NULL,
  `ModuleID` VARCHAR(100) NOT NULL,
  `PageID` INT NOT NULL,
  `Name` TEXT NULL,
  `Description` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LangID`, `IconID`, `ModuleID`, `PageID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguageProperties` (
  `LangID` VARCHAR(100) NOT NULL,
  `Object` VARCHAR(100) NOT NULL,
  `Item` VARCHAR(100) NOT NULL,
  `PropertyName` VARCHAR(100) NOT NULL,
  `Value` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LangID`, `Object`, `Item`, `PropertyName`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ModuleCommands` (
  `ModuleID` VARCHAR(100) NOT NULL,
  `CommandID` INT NOT NULL,
  `CustomCommand` INT NULL,
  `SenderClass` TEXT NULL,
  `CommandName` TEXT NULL,
  `CommandClass` TEXT NULL,
  `ExecuteOrder` INT NULL,
  `Enabled` INT NULL,
  `AllowDisable` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleID`, `CommandID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SitePageIconCategories` (
  `CategoryId` INT NOT NULL,
  `Name` TEXT NULL,
  `SortOrder` INT NULL,
  `Icon` TEXT NULL,
  PRIMARY KEY (`CategoryId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ModuleSupportTickets` (
  `UserId` INT NOT NULL,
  `TicketId` INT NOT NULL,
  `SupportCategoryId` INT NULL,
  `AssignedUserId` INT NULL,
  `OwnerId` INT NULL,
  `OwnerName` TEXT NULL,
  `Source` TEXT NULL,
  `SourceId` TEXT NULL,
  `Subject` TEXT NULL,
  `Priority` INT NULL,
  `Status` INT NULL,
  `CreatedOn` DATETIME NULL,
  `CreatedBy` INT NULL,
  `LastResponse` DATETIME NULL,
  `UniqueId` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `TicketId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ModuleXref` (
  `ModuleID` VARCHAR(100) NOT NULL,
  `ComponentID` INT NOT NULL,
  `Name` TEXT NULL,
  `CommandName` TEXT NULL,
  `Description` TEXT NULL,
  `ComponentType` INT NULL,
  `Visible` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleID`, `ComponentID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `MonitorComponentEnabled` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ComponentId` INT NOT NULL,
  `ServerId` INT NOT NULL,
  `SeparateProcess` INT NULL,
  `MaxThreshold` INT NULL,
  `MinThreshold` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `ComponentId`, `ServerId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ObjectPermissions` (
  `ClassName` VARCHAR(100) NOT NULL,
  `ReadPermissionIds` TEXT NULL,
  `CreatePermissionIds` TEXT NULL,
  `UpdatePermissionIds` TEXT NULL,
  `DeletePermissionIds` TEXT NULL,
  `OwnerIdColumn` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ClassName`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Packages` (
  `PackageId` INT NOT NULL,
  `Name` TEXT NULL,
  `Enabled` INT NULL,
  `MailTemplateId` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`PackageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Pages` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `PageId` INT NOT NULL,
  `PageUrl` TEXT NULL,
  `RequiredCoreSecurityRoleTypeIds` TEXT NULL,
  `RequiredRoleTypeIdsForMenu` TEXT NULL,
  `CoreSecurityRoleTypeId` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `PageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `PrivateNetworks` (
  `PrivateNetworkId` INT NOT NULL,
  `Name` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`PrivateNetworkId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SDKGameVariableConfigs` (
  `Source` VARCHAR(100) NOT NULL,
  `SourceId` VARCHAR(100) NOT NULL,
  `VariableId` INT NOT NULL,
  `CmdLineParameter` INT NULL,
  `SyncCmdLineParameter` INT NULL,
  `ScriptParameter` INT NULL,
  `SaveValueFromScript` INT NULL,
  `DockerParameter` INT NULL,
  `AdminAccess` INT NULL,
  `UserAccess` INT NULL,
  `SubAdminAccess` INT NULL,
  `ResellerAccess` INT NULL,
  `ServerOwnerAccess` INT NULL,
  `ValueRequired` INT NULL,
  `RequiredMessage` TEXT NULL,
  `ItemType` INT NULL,
  `ParentVariableSource` TEXT NULL,
  `ParentVariableSourceId` TEXT NULL,
  `ParentVariableId` INT NULL,
  `ParentVariableValue` TEXT NULL,
  `Label` TEXT NULL,
  `Description` TEXT NULL,
  `Configuration` TEXT NULL,
  `CustomCmdLineTemplate` TEXT NULL,
  `SkipIfNotSelected` INT NULL,
  `DisableSpace` INT NULL,
  `ViewOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`Source`, `SourceId`, `VariableId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SDKGameWebConsoles` (
  `GameId` INT NOT NULL,
  `EnableWebConsole` INT NULL,
  `OutputSource` INT NULL,
  `InputSource` INT NULL,
  `LogFile` TEXT NULL,
  `PrintRConResponse` INT NULL,
  `OutputFilters` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ServerIp` (
  `ServerId` INT NOT NULL,
  `IpAddress` VARCHAR(100) NOT NULL,
  `IsPublic` INT NULL,
  `Hostname` TEXT NULL,
  `UserId` INT NULL,
  `ResolveResellerHostname` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ServerId`, `IpAddress`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ServiceWorkshopFiles` (
  `ServiceId` INT NOT NULL,
  `FileId` BIGINT UNSIGNED NOT NULL,
  `ParentCollectionId` INT NULL,
  `FileDetails` TEXT NULL,
  `CollectionDetails` TEXT NULL,
  `InstallDate` DATETIME NULL,
  `UpdateAvailable` INT NULL,
  `IsCollection` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ServiceId`, `FileId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SolneZa_CompanyInfo` (
  `UserId` INT NOT NULL,
  `pkgGroupName` TEXT NULL,
  `CompanyEmail` TEXT NULL,
  `CompanyLogo` TEXT NULL,
  `CompanyUrl` TEXT NULL,
  `ControlPanelUrl` TEXT NULL,
  `SignatureHtml` TEXT NULL,
  `SignatureText` TEXT NULL,
  `HeaderHtml` TEXT NULL,
  `HeaderText` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SolneZa_Securitysetting` (
  `DisableDecryptablePasswords` INT NULL,
  `Captcha` INT NULL,
  `ReCaptchaId` TEXT NULL,
  `ReCaptchaPublicKey` TEXT NULL,
  `ReCaptchaPrivateKey` TEXT NULL,
  `MinPasswordLength` INT NULL,
  `MinimumUpperCaseCharCount` INT NULL,
  `MinimumNumericCharCount` INT NULL,
  `MinimumNonAlphaNumericCharCount` INT NULL,
  `secureType` INT NULL,
  `EnforcePasswordRulesAdmins` INT NULL,
  `EnforcePasswordRulesUsers` INT NULL,
  `allowedIps` TEXT NULL,
  `enforceIps` INT NULL,
  `enforceIpsSubAdmins` INT NULL,
  `neverBanInAllowedIps` INT NULL,
  `enforceTwoStep` INT NULL,
  `enforceTwoStepSubadmins` INT NULL,
  `enforceTwoStepUsers` INT NULL,
  `SendLoginNotification` INT NULL,
  `SendLoginNotificationSubAdmins` INT NULL,
  `EnableInvalidPasswordBan` INT NULL,
  `EnableDDoSProtection` INT NULL,
  `AttackModeActivateAnonymousRequests` INT NULL,
  `MaxAnonymousRequestsPerMinute` INT NULL,
  `MaxAnonymousRequestsPerIP` INT NULL,
  `AttackModeMaxAnonymousRequestsPerIP` INT NULL,
  `AttackModePermanentBlockInFirewall` INT NULL,
  `securitySettingId` INT NOT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`securitySettingId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SolneZa_SmtpConfig` (
  `UserId` INT NOT NULL,
  `SendMethod` INT NULL,
  `SecureMode` INT NULL,
  `MailServer` TEXT NULL,
  `MailServerPort` INT NULL,
  `AuthenticateUser` TEXT NULL,
  `AuthenticatePassword` TEXT NULL,
  `DefaultFromName` TEXT NULL,
  `DefaultFromEmail` TEXT NULL,
  `UseDefault` INT NULL,
  `SendFromMaster` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SupportCategory` (
  `UserId` INT NOT NULL,
  `SupportCategoryId` INT NOT NULL,
  `Name` TEXT NULL,
  `SubAdmins` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `SupportCategoryId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SupportConfig` (
  `UserId` INT NOT NULL,
  `Enabled` INT NULL,
  `AutoAssign` INT NULL,
  `DeleteTicketsWithUser` INT NULL,
  `AutoCloseDays` INT NULL,
  `Name` INT NULL,
  `EnableAttachments` INT NULL,
  `AttachmentExtensions` TEXT NULL,
  `MaxUploadSize` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TCAServer` (
  `ServerId` INT NOT NULL,
  `PrivateNetworkId` INT NULL,
  `PrivateNetworkIp` TEXT NULL,
  `DatacenterId` INT NULL,
  `CustomFields` TEXT NULL,
  `OwnerId` INT NULL,
  `IsMaster` INT NULL,
  `OperatingSystem` INT NULL,
  `IP` TEXT NULL,
  `SecurePort` INT NULL,
  `AllowDirectFileTransfer` INT NULL,
  `SupportsDirectFileTransfer` INT NULL,
  `DirectFileTransferHostname` TEXT NULL,
  `StandardPort` INT NULL,
  `BindAllIPs` INT NULL,
  `FirewallIP` TEXT NULL,
  `Name` TEXT NULL,
  `Enabled` INT NULL,
  `DisableUpdates` INT NULL,
  `MonitorVirtualDirectory` TEXT NULL,
  `PublicVirtualDirectory` TEXT NULL,
  `ControlPanelEnableBasicAuth` INT NULL,
  `ControlPanelRealm` TEXT NULL,
  `ControlPanelLogOutUrl` TEXT NULL,
  `WindowsFirewallEnabled` INT NULL,
  `uPnPPortForwardingEnabled` INT NULL,
  `MonitorLogin` TEXT NULL,
  `MonitorPassword` TEXT NULL,
  `RealServerId` INT NULL,
  `Affinity` BIGINT NULL,
  `NumaNode` INT NULL,
  `Memory` INT NULL,
  `DiskSpace` INT NULL,
  `DiskDrive` TEXT NULL,
  `BillingId` TEXT NULL,
  `BillingStatus` INT NULL,
  `PeakMemoryUsage` DOUBLE NULL,
  `PeakCpuUsage` DOUBLE NULL,
  `MySqlPluginUseDatacenter` INT NULL,
  `MySqlPluginIp` TEXT NULL,
  `MySqlPluginRoot` TEXT NULL,
  `MySqlPluginPassword` TEXT NULL,
  `MySqlPluginPhpMyAdmin` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ServerId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TCA_GH_TeamSpeakServers` (
  `TS_Id` INT NOT NULL,
  `ServiceId` INT NULL,
  `Slots` INT NULL,
  `DatacenterId` INT NULL,
  `UserId` INT NULL,
  `BaseName` TEXT NULL,
  `Version` INT NULL,
  `BaseHostname` TEXT NULL,
  `TSTelnetPort` INT NULL,
  `TSWebPort` INT NULL,
  `BaseStartPort` INT NULL,
  `TSSuperAdminLogin` TEXT NULL,
  `TSSuperAdminPassword` TEXT NULL,
  `TSWebPostPostUrl` TEXT NULL,
  `TSWebPostLinkUrl` TEXT NULL,
  `TSWelcomeMessage` TEXT NULL,
  `Enabled` INT NULL,
  `ResolveResellerHostname` INT NULL,
  `TSCodecs` INT NULL,
  `TSUploadQuota` TEXT NULL,
  `TSDownloadQuota` TEXT NULL,
  `EnableSnapShots` INT NULL,
  `MaxSnapShots` INT NULL,
  `LastServiceCreationUtc` DATETIME NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`TS_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TaskSchedulerSteps` (
  `ModuleId` TEXT NULL,
  `ProcessId` INT NULL,
  `TaskId` INT NOT NULL,
  `StepId` INT NOT NULL,
  `ServerId` INT NULL,
  `Status` INT NULL,
  `Log` TEXT NULL,
  `DebugLog` TEXT NULL,
  `Name` TEXT NULL,
  `OnFailureAction` INT NULL,
  `OnSuccessAction` INT NULL,
  `MaxRetries` INT NULL,
  `RetryInterval` INT NULL,
  `RetryCount` INT NULL,
  `Arguments` TEXT NULL,
  `ReturnValue` TEXT NULL,
  `Progress` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`TaskId`, `StepId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TaskScheduler_RecurringTasks` (
  `recurringTaskId` INT NOT NULL,
  `userId` INT NULL,
  `taskId` INT NULL,
  `name` TEXT NULL,
  `lastStatus` INT NULL,
  `lastRunTime` DATETIME NULL,
  `nextRunTime` DATETIME NULL,
  `enabled` INT NULL,
  `Source` TEXT NULL,
  `SourceId` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`recurringTaskId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TasksTable` (
  `TaskId` INT NOT NULL,
  `UserId` INT NULL,
  `ServerId` INT NULL,
  `Name` TEXT NULL,
  `Status` INT NULL,
  `CurrentStepId` INT NULL,
  `LastRunTime` DATETIME NULL,
  `ScheduledTime` DATETIME NULL,
  `FilterTime` DATETIME NULL,
  `Enabled` INT NULL,
  `Source` TEXT NULL,
  `SourceId` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`TaskId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `avail_game_script` (
  `game_id` INT NOT NULL,
  `script_id` INT NOT NULL,
  `mod_id` INT NULL,
  `update_id` INT NULL,
  `operating_system` INT NULL,
  `script_engine` INT NULL,
  `description` TEXT NULL,
  `custom_prompt` TEXT NULL,
  `name` TEXT NULL,
  `image_url` TEXT NULL,
  `prompt_variables` INT NULL,
  `run_as_service_user` INT NULL,
  `script` TEXT NULL,
  `event` INT NULL,
  `category_id` INT NULL,
  `execution_order` INT NULL,
  `ignore_errors` INT NULL,
  `server_owner` INT NULL,
  `sub_admin` INT NULL,
  `reseller` INT NULL,
  `user` INT NULL,
  `stop_service` INT NULL,
  `schedule_allow` INT NULL,
  `schedule_rate_limit` INT NULL,
  `output_filters` TEXT NULL,
  `execute_inpopup` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`game_id`, `script_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `avail_game_spigetconfig` (
  `game_id` INT NOT NULL,
  `enabled` INT NULL,
  `plugins_path` TEXT NULL,
  `server` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`game_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `datacenters` (
  `datacenterId` INT NOT NULL,
  `name` TEXT NULL,
  `location` TEXT NULL,
  `mysqlPluginIp` TEXT NULL,
  `mysqlPluginRoot` TEXT NULL,
  `mysqlPluginPassword` TEXT NULL,
  `mysqlPluginPhpMyAdmin` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`datacenterId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `defaultVariables` (
  `source` VARCHAR(100) NOT NULL,
  `variableId` INT NOT NULL,
  `isCustom` INT NULL,
  `description` TEXT NULL,
  `name` TEXT NULL,
  `defaultValue` TEXT NULL,
  `readOnly` INT NULL,
  `valueIsScript` INT NULL,
  `viewOrder` INT NULL,
  `variableType` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`source`, `variableId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `dynamicFormItems` (
  `source` VARCHAR(100) NOT NULL,
  `sourceId` VARCHAR(100) NOT NULL,
  `dynamicFormId` INT NOT NULL,
  `itemId` INT NOT NULL,
  `variableSource` TEXT NULL,
  `variableSourceId` TEXT NULL,
  `variableId` INT NULL,
  `valueRequired` INT NULL,
  `requiredMessage` TEXT NULL,
  `itemType` INT NULL,
  `label` TEXT NULL,
  `description` TEXT NULL,
  `viewOrder` INT NULL,
  `configuration` TEXT NULL,
  `repeatSectionId` INT NULL,
  `parentVariableSource` TEXT NULL,
  `parentVariableSourceId` TEXT NULL,
  `parentVariableId` INT NULL,
  `parentVariableValue` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`source`, `sourceId`, `dynamicFormId`, `itemId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `dynamicForms` (
  `source` VARCHAR(100) NOT NULL,
  `sourceId` VARCHAR(100) NOT NULL,
  `dynamicFormId` INT NOT NULL,
  `name` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`source`, `sourceId`, `dynamicFormId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gblTeamSpeaks` (
  `intTeamSpeakID` INT NOT NULL,
  `sintPort` INT NOT NULL,
  `intUserPackageID` INT NULL,
  `intSavedSlots` INT NULL,
  `intUserID` INT NULL,
  `bitPrivateGame` INT NULL,
  `bitServerEnabled` INT NULL,
  `strSavedUniqueIdentifier` TEXT NULL,
  `strBillingID` TEXT NULL,
  `intBillingStatus` INT NULL,
  `strConnectionIP` TEXT NULL,
  `strName` TEXT NULL,
  `Version` INT NULL,
  `strSuperAdminLogin` TEXT NULL,
  `strSuperAdminPassword` TEXT NULL,
  `blnResolveIP` INT NULL,
  `intTelnetPort` INT NULL,
  `intWebPort` INT NULL,
  `SavedSlots` INT NULL,
  `strIPAddress` TEXT NULL,
  `intTeamSpeakServerID` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`intTeamSpeakID`, `sintPort`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gsp_CustomCommandLines` (
  `Description` TEXT NULL,
  `CommandLine` TEXT NULL,
  `Variables` TEXT NULL,
  `ServiceId` INT NOT NULL,
  `CmdLineId` INT NOT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ServiceId`, `CmdLineId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gsp_Modules` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ServiceName` TEXT NULL,
  `ModuleVersion` TEXT NULL,
  `ModuleEnabled` INT NULL,
  `ComponentDirectory` TEXT NULL,
  `NameSpace` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gsp_Services` (
  `ServiceId` INT NOT NULL,
  `UserPackageId` INT NULL,
  `ServerId` INT NULL,
  `UserId` INT NULL,
  `ServiceName` TEXT NULL,
  `Executable` TEXT NULL,
  `CommandLineArguments` TEXT NULL,
  `WorkingDirectory` TEXT NULL,
  `RootDirectory` TEXT NULL,
  `Startup` INT NULL,
  `Affinity` BIGINT NULL,
  `NumaNode` INT NULL,
  `Priority` INT NULL,
  `BillingId` TEXT NULL,
  `BillingStatus` INT NULL,
  `GameId` INT NULL,
  `GamePort` INT NULL,
  `QueryPort` INT NULL,
  `RConPort` INT NULL,
  `Slots` INT NULL,
  `FastDownloadFileCount` INT NULL,
  `EnableGameSwitching` INT NULL,
  `Branded` INT NULL,
  `OverrideCommandLine` INT NULL,
  `Private` INT NULL,
  `CpuLimit` INT NULL,
  `MemoryLimitMB` INT NULL,
  `VirtualMemoryLimitMB` INT NULL,
  `FastDownloadUsage` BIGINT NULL,
  `IpAddress` TEXT NULL,
  `InstalledUpdate` TEXT NULL,
  `InstalledMods` TEXT NULL,
  `CustomPermissionsTemplate` TEXT NULL,
  `Variables` TEXT NULL,
  `GameKey` TEXT NULL,
  `RunAsUserName` TEXT NULL,
  `RunAsUserPassword` TEXT NULL,
  `NameNoHtml` TEXT NULL,
  `UnparsedCommandLine` TEXT NULL,
  `GameSwitchingAllowedGames` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ServiceId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `pelvoTo_GameKeys` (
  `GameId` INT NOT NULL,
  `KeyId` INT NOT NULL,
  `Key` TEXT NULL,
  `ServerId` INT NULL,
  `ServiceId` INT NULL,
  `Hide` INT NULL,
  `Reusable` INT NULL,
  `IpAddress` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `KeyId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `pelvoTo_GameLinks` (
  `GameId` INT NOT NULL,
  `LinkId` INT NOT NULL,
  `ModId` INT NULL,
  `CategoryId` INT NULL,
  `Url` TEXT NULL,
  `ImageUrl` TEXT NULL,
  `Name` TEXT NULL,
  `Description` TEXT NULL,
  `NewPageB` INT NULL,
  `OpenInsidePanelB` INT NULL,
  `ViewOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `LinkId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `pelvoTo_GameMailTemplates` (
  `GameId` INT NOT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `pelvoTo_GameMapPacks` (
  `GameId` INT NOT NULL,
  `MapPackId` INT NOT NULL,
  `Name` TEXT NULL,
  `Comments` TEXT NULL,
  `MapPackType` INT NULL,
  `File` TEXT NULL,
  `CopyPath` TEXT NULL,
  `ExtractFiles` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `MapPackId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `pelvoTo_Games` (
  `RunAs` INT NULL,
  `GameId` INT NOT NULL,
  `ServiceId` INT NOT NULL,
  `UserName` TEXT NULL,
  `Password` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `ServiceId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `stockDatacenterLicense` (
  `licenseId` VARCHAR(100) NOT NULL,
  `notes` TEXT NULL,
  `masterServerIp` TEXT NULL,
  `services` INT NULL,
  `lastupdate` DATETIME NULL,
  `DCSyncUrl` TEXT NULL,
  `DCDownloadServer` TEXT NULL,
  `DCDownloadUser` TEXT NULL,
  `DCDownloadPassword` TEXT NULL,
  `status` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`licenseId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `support_ticket_attachments` (
  `UserId` INT NOT NULL,
  `TicketId` INT NOT NULL,
  `ReplyId` INT NOT NULL,
  `AttachId` INT NOT NULL,
  `FileName` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `TicketId`, `ReplyId`, `AttachId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `support_ticket_replies` (
  `UserId` INT NOT NULL,
  `TicketId` INT NOT NULL,
  `ReplyId` INT NOT NULL,
  `Message` TEXT NULL,
  `CreatedBy` INT NULL,
  `CreatedOn` DATETIME NULL,
  `CreatedByName` TEXT NULL,
  `IsPrivateNote` INT NULL,
  `IsAdminReply` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `TicketId`, `ReplyId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ta_GamePorts` (
  `gameId` INT NOT NULL,
  `onlyUsePrimaryIP` INT NULL,
  `onlyUseDefaultPorts` INT NULL,
  `supportsIpv6` INT NULL,
  `gamePort` INT NULL,
  `queryPort` INT NULL,
  `rconPort` INT NULL,
  `portIncrement` INT NULL,
  `queryPortExpression` TEXT NULL,
  `rconPortExpression` TEXT NULL,
  `customPort1` INT NULL,
  `customPort2` INT NULL,
  `customPort3` INT NULL,
  `customPort4` INT NULL,
  `customPort5` INT NULL,
  `customPort6` INT NULL,
  `customPort7` INT NULL,
  `customPort8` INT NULL,
  `customPort9` INT NULL,
  `customPort10` INT NULL,
  `customPort11` INT NULL,
  `customPort12` INT NULL,
  `customPort13` INT NULL,
  `customPort14` INT NULL,
  `customPort15` INT NULL,
  `customPort16` INT NULL,
  `customPort17` INT NULL,
  `customPort18` INT NULL,
  `customPort19` INT NULL,
  `customPort20` INT NULL,
  `customPort21` INT NULL,
  `customPort22` INT NULL,
  `customPort23` INT NULL,
  `customPort24` INT NULL,
  `customPort25` INT NULL,
  `customPort26` INT NULL,
  `customPort27` INT NULL,
  `customPort28` INT NULL,
  `customPort29` INT NULL,
  `customPort30` INT NULL,
  `customPort31` INT NULL,
  `customPort32` INT NULL,
  `customPort33` INT NULL,
  `customPort34` INT NULL,
  `customPort35` INT NULL,
  `customPort36` INT NULL,
  `customPort37` INT NULL,
  `customPort38` INT NULL,
  `customPort39` INT NULL,
  `customPort40` INT NULL,
  `customPort41` INT NULL,
  `customPort42` INT NULL,
  `customPort43` INT NULL,
  `customPort44` INT NULL,
  `customPort45` INT NULL,
  `customPort46` INT NULL,
  `customPort47` INT NULL,
  `customPort48` INT NULL,
  `customPort49` INT NULL,
  `customPort50` INT NULL,
  `customPort1Expression` TEXT NULL,
  `customPort2Expression` TEXT NULL,
  `customPort3Expression` TEXT NULL,
  `customPort4Expression` TEXT NULL,
  `customPort5Expression` TEXT NULL,
  `customPort6Expression` TEXT NULL,
  `customPort7Expression` TEXT NULL,
  `customPort8Expression` TEXT NULL,
  `customPort9Expression` TEXT NULL,
  `customPort10Expression` TEXT NULL,
  `uniquePorts` INT NULL,
  `enableBindIp` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`gameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ta_GamePunkbusterConfig` (
  `gameId` INT NOT NULL,
  `serviceId` INT NOT NULL,
  `enablePunkBusterUpdate` INT NULL,
  `pbRelativePath` TEXT NULL,
  `pbDownloadURL` TEXT NULL,
  `executeAfterCreate` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`gameId`, `serviceId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblGameScripts` (
  `ScriptId` INT NOT NULL,
  `OperatingSystem` INT NULL,
  `ScriptEngineId` INT NULL,
  `Description` TEXT NULL,
  `CustomPrompt` TEXT NULL,
  `Name` TEXT NULL,
  `ImageUrl` TEXT NULL,
  `PromptVariables` INT NULL,
  `ExecuteAsServiceUser` INT NULL,
  `ScriptContents` TEXT NULL,
  `ServiceEvent` INT NULL,
  `ExecutionOrder` INT NULL,
  `IgnoreErrors` INT NULL,
  `ServerOwnerAccess` INT NULL,
  `SubAdminAccess` INT NULL,
  `ResellerAccess` INT NULL,
  `UserAccess` INT NULL,
  `StopService` INT NULL,
  `AllowScheduling` INT NULL,
  `ScheduledTasksIntervalLimit` INT NULL,
  `OutputFilters` TEXT NULL,
  `ExecuteInPopup` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ScriptId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblModuleProcess` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ProcessId` INT NOT NULL,
  `TaskCategory` INT NULL,
  `ProcessClass` TEXT NULL,
  `Command` TEXT NULL,
  `Name` TEXT NULL,
  `Enabled` INT NULL,
  `OnFailureAction` INT NULL,
  `OnSuccessAction` INT NULL,
  `MaxRetries` INT NULL,
  `RetryInterval` INT NULL,
  `ConfigUserControl` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `ProcessId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tc_quick_login` (
  `id` INT NOT NULL,
  `userid` INT NULL,
  `token` TEXT NULL,
  `redirecturl` TEXT NULL,
  `expires` DATETIME NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ts_GameMods` (
  `GameId` INT NOT NULL,
  `ModId` INT NOT NULL,
  `ImageUrl` TEXT NULL,
  `Name` TEXT NULL,
  `GroupName` TEXT NULL,
  `Comments` TEXT NULL,
  `HelpUrl` TEXT NULL,
  `HomePageUrl` TEXT NULL,
  `InstallType` INT NULL,
  `Uninstallable` INT NULL,
  `UserAccess` INT NULL,
  `ResellerAccess` INT NULL,
  `SubAdminAccess` INT NULL,
  `WindowsFileName` TEXT NULL,
  `LinuxFileName` TEXT NULL,
  `XMLInstallLines` TEXT NULL,
  `XMLRemoveLines` TEXT NULL,
  `Version` INT NULL,
  `UpdateAlwaysVisible` INT NULL,
  `ExtractPath` TEXT NULL,
  `CommandLine` TEXT NULL,
  `RequiredMods` TEXT NULL,
  `RequiredUpdates` TEXT NULL,
  `IncompatibleMods` TEXT NULL,
  `DefaultInstall` INT NULL,
  `DisableRestart` INT NULL,
  `PostInstallMessage` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`GameId`, `ModId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ts_GamePackages` (
  `PackageId` INT NOT NULL,
  `GameIds` TEXT NULL,
  `VoiceIds` TEXT NULL,
  `ServerIds` TEXT NULL,
  `TeamSpeakIds` TEXT NULL,
  `EnableTeamspeak` INT NULL,
  `SlotsType` INT NULL,
  `ServerSelectionMethod` INT NULL,
  `TeamSpeakSelectionMethod` INT NULL,
  `SharedSlots` INT NULL,
  `GameSlots` INT NULL,
  `VoiceSlots` INT NULL,
  `TeamSpeakSlots` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`PackageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ts_service_permissions` (
  `serviceid` INT NOT NULL,
  `port` INT NOT NULL,
  `userid` INT NOT NULL,
  `permissionkey` VARCHAR(100) NOT NULL,
  `subuseraccess` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`serviceid`, `port`, `userid`, `permissionkey`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ts_service_snapshots` (
  `serviceid` INT NOT NULL,
  `port` INT NOT NULL,
  `snapshotdate` DATETIME NULL,
  `snapshotdata` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`serviceid`, `port`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `xgspaths` (
  `relexe` TEXT NULL,
  `gameid` INT NOT NULL,
  `serviceid` INT NOT NULL,
  `relworkingdir` TEXT NULL,
  `relsubadminfiles` TEXT NULL,
  `relresellerfiles` TEXT NULL,
  `reluserfiles` TEXT NULL,
  `filesfoldername` TEXT NULL,
  `enableexternaldownload` INT NULL,
  `externaldownloadurl` TEXT NULL,
  `externaldownloadsavename` TEXT NULL,
  `externaldownloadextractoption` INT NULL,
  `externaldownloadscriptengineid` INT NULL,
  `externaldownloadscript` TEXT NULL,
  `steamappid` TEXT NULL,
  `steamconfirmagreement` INT NULL,
  `skipexeerror` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`gameid`, `serviceid`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `xpermissions` (
  `gameid` INT NOT NULL,
  `serviceid` INT NOT NULL,
  `userid` INT NOT NULL,
  `key` VARCHAR(100) NOT NULL,
  `subadminaccess` INT NULL,
  `resaccess` INT NULL,
  `resoverride` INT NULL,
  `useraccess` INT NULL,
  `subuseraccess` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`gameid`, `serviceid`, `userid`, `key`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tc_users` (
  `user_id` INT NOT NULL,
  `user_name` TEXT NULL,
  `role_id` INT NULL,
  `owner_id` INT NULL,
  `status` INT NULL,
  `billing_id` TEXT NULL,
  `billing_status` INT NULL,
  `subuser_owner_id` INT NULL,
  `external_id` TEXT NULL,
  `first_name` TEXT NULL,
  `last_name` TEXT NULL,
  `address1` TEXT NULL,
  `address2` TEXT NULL,
  `address3` TEXT NULL,
  `city` TEXT NULL,
  `state` TEXT NULL,
  `country` TEXT NULL,
  `zip` TEXT NULL,
  `home_phone` TEXT NULL,
  `mobile_phone` TEXT NULL,
  `email1` TEXT NULL,
  `email2` TEXT NULL,
  `password` TEXT NULL,
  `password_salt` TEXT NULL,
  `password_hash` TEXT NULL,
  `time_zone` TEXT NULL,
  `last_login` DATETIME NULL,
  `last_login_ip` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`user_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tc_roles` (
  `role_id` INT NOT NULL,
  `display_name` TEXT NULL,
  `enabled` INT NULL,
  `role_type` INT NULL,
  `is_sub_admin_role` INT NULL,
  `is_admin_role` INT NULL,
  `role_owner_id` INT NULL,
  `reseller_theme_limit` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`role_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ApiConfigs` (
  `ApiConfigId` INT NOT NULL AUTO_INCREMENT,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ApiConfigId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SolneZa_RolePermissions` (
  `role_id` INT NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `PermissionId` INT NOT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`role_id`, `ModuleId`, `PermissionId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ScriptEngines` (
  `ScriptEngineId` INT NOT NULL,
  `Name` TEXT NULL,
  `EmbeddedDotNet` INT NULL,
  `ShortName` TEXT NULL,
  `TypeName` TEXT NULL,
  `SyntaxFile` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ScriptEngineId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `UserControls` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `UserControlId` INT NOT NULL,
  `Name` TEXT NULL,
  `UserControlPath` TEXT NULL,
  `Type` TEXT NULL,
  `TabHeader` TEXT NULL,
  `ComponentId` INT NULL,
  `IsTab` INT NULL,
  `TabPostBack` INT NULL,
  `ViewOrder` INT NULL,
  `Enabled` INT NULL,
  `RequiredPermissions` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `UserControlId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `UserMessages` (
  `UserId` INT NOT NULL,
  `MessageId` INT NOT NULL,
  `Subject` TEXT NULL,
  `Message` TEXT NULL,
  `SentDate` DATETIME NULL,
  `IsRead` INT NULL,
  `ForceRead` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `MessageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblUserPackages` (
  `UserPackageId` INT NOT NULL,
  `UserId` INT NULL,
  `PackageId` INT NULL,
  `BillingId` TEXT NULL,
  `BillingStatus` INT NULL,
  `PackageStatus` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserPackageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `UserWidgets` (
  `UserId` INT NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `UserControlId` INT NOT NULL,
  `ViewOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`UserId`, `ModuleId`, `UserControlId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Languages` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `Name` TEXT NULL,
  `IsDefault` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguageColumns` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `ClassName` VARCHAR(100) NOT NULL,
  `Field` VARCHAR(100) NOT NULL,
  `HeaderText` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`, `ClassName`, `Field`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguagePages` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `PageId` INT NOT NULL,
  `Title` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`, `ModuleId`, `PageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguagePageCategories` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `CategoryId` INT NOT NULL,
  `Name` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`, `ModuleId`, `CategoryId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguageStrings` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `PageId` INT NOT NULL,
  `Key` VARCHAR(100) NOT NULL,
  `Value` TEXT NULL,
  `IsDefault` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`, `ModuleId`, `PageId`, `Key`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `LanguageDefaultStrings` (
  `LanguageId` VARCHAR(100) NOT NULL,
  `ControlType` VARCHAR(100) NOT NULL,
  `PropertyName` VARCHAR(100) NOT NULL,
  `Key` VARCHAR(100) NOT NULL,
  `Value` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`LanguageId`, `ControlType`, `PropertyName`, `Key`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `FileServers` (
  `FileServerId` INT NOT NULL,
  `Name` TEXT NULL,
  `IsDCFileServer` INT NULL,
  `DCFileServerUrl` TEXT NULL,
  `FtpUser` TEXT NULL,
  `FtpPort` INT NULL,
  `FtpPassword` TEXT NULL,
  `FtpIpAddress` TEXT NULL,
  `CaseSensitive` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`FileServerId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `FileProviders` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ProviderId` INT NOT NULL,
  `Name` TEXT NULL,
  `ServerClass` TEXT NULL,
  `ServerAssembly` TEXT NULL,
  `ClientClass` TEXT NULL,
  `ClientAssembly` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `ProviderId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Settings` (
  `SettingName` VARCHAR(100) NOT NULL,
  `SettingValue` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`SettingName`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `MonitorModule` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ModuleName` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `MonitorComponent` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ComponentId` INT NOT NULL,
  `ComponentType` INT NULL,
  `DisplayOrder` INT NULL,
  `IsVisible` INT NULL,
  `Visible` INT NULL,
  `Name` TEXT NULL,
  `ShortName` TEXT NULL,
  `Description` TEXT NULL,
  `Description2` TEXT NULL,
  `ComponentClass` TEXT NULL,
  `ComponentRegKey` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `ComponentId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Modules` (
  `ModuleID` VARCHAR(100) NOT NULL,
  `DisplayOrder` TEXT NULL,
  `HasComponent` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `System_Modules` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `ModuleTypeId` INT NOT NULL,
  `ModuleName` TEXT NULL,
  `DefaultVariableSources` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `ModuleTypeId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CoreSecurityRoleTypes` (
  `CoreSecurityRoleTypeId` INT NOT NULL,
  `Name` TEXT NULL,
  `IsActive` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`CoreSecurityRoleTypeId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SitePageModules` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `DisplayName` TEXT NULL,
  `ShowOnMenu` INT NULL,
  `SortOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SitePages` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `PageId` INT NOT NULL,
  `DisplayName` TEXT NULL,
  `PageUrl` TEXT NULL,
  `OverrideUrl` TEXT NULL,
  `ShowOnMenu` INT NULL,
  `SortOrder` INT NULL,
  `Icon` TEXT NULL,
  `CategoryId` INT NULL,
  `ParentModuleId` TEXT NULL,
  `ParentPageId` INT NULL,
  `ParentUrlHandler` TEXT NULL,
  `SearchProvider` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `PageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SitePageIcons` (
  `IconId` INT NOT NULL,
  `ModuleId` VARCHAR(100) NOT NULL,
  `PageId` INT NOT NULL,
  `Location` INT NULL,
  `DisplayName` TEXT NULL,
  `Icon` TEXT NULL,
  `Url` TEXT NULL,
  `SecurityManager` TEXT NULL,
  `PostBackControl` TEXT NULL,
  `SortOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`IconId`, `ModuleId`, `PageId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TranslatedPagesWithCategories` (
  `ModuleId` VARCHAR(100) NOT NULL,
  `CategoryId` INT NOT NULL,
  `PageId` INT NULL,
  `ParentCategoryId` INT NULL,
  `ParentModuleId` TEXT NULL,
  `DisplayName` TEXT NULL,
  `CategoryName` TEXT NULL,
  `PageName` TEXT NULL,
  `PageUrl` TEXT NULL,
  `Icon` TEXT NULL,
  `ExtraLinks` TEXT NULL,
  `SortOrder` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ModuleId`, `CategoryId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gblTeamSpeakServers` (
  `intTeamSpeakServerID` INT NOT NULL,
  `strName` TEXT NULL,
  `strSuperAdminLogin` TEXT NULL,
  `strSuperAdminPassword` TEXT NULL,
  `blnResolveIP` INT NULL,
  `intTelnetPort` INT NULL,
  `intWebPort` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`intTeamSpeakServerID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gblServerIPs` (
  `intServerIPID` INT NOT NULL,
  `strConnectionIP` TEXT NULL,
  `strIPAddress` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`intServerIPID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gblUserPackages` (
  `intUserPackageID` INT NOT NULL,
  `intUserID` INT NULL,
  `intParentUserID` INT NULL,
  `intPackageTypeID` INT NULL,
  `intCurrentPackage` INT NULL,
  `intSubID` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`intUserPackageID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `avail_game_script_markup` (
  `game_id` INT NOT NULL,
  `script_id` INT NOT NULL,
  `markup` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`game_id`, `script_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cc_accounts` (
  `ServerID` INT NULL,
  `UserName` TEXT NULL,
  `cancelled` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cc_serviceaccounts` (
  `backupproviderid` INT NULL,
  `controlpanelgatewayid` INT NULL,
  `dnsprovider` INT NULL,
  `dnsproviderid` INT NULL,
  `fpprimaryproviderid` INT NULL,
  `fpsecondaryproviderid` INT NULL,
  `ftpproviderid` INT NULL,
  `gatewayid` INT NULL,
  `loginproviderid` INT NULL,
  `mapdownloadproviderid` INT NULL,
  `nodeid` INT NULL,
  `nsproviderid` INT NULL,
  `querygatewayid` INT NULL,
  `spawnproviderid` INT NULL,
  `switchprovider` INT NULL,
  `switchprovider1` INT NULL,
  `switchprovider2` INT NULL,
  `switchprovider3` INT NULL,
  `switchprovider4` INT NULL,
  `uploadgatewayid` INT NULL,
  `uploadproviderid` INT NULL,
  `webproviderid` INT NULL,
  `workshopproviderid` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `QueryProtocols` (
  `Name` VARCHAR(100) NOT NULL,
  `Type` INT NULL,
  `ClassName` TEXT NULL,
  `Arguments` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`Name`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblServerSettings` (
  `ServerId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblServerAllowedIPs` (
  `ServerId` INT NULL,
  `IpAddress` TEXT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Objects` (
  `ObjectType` TEXT NULL,
  `ObjectId` INT NULL,
  `ObjectDeleted` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cc_configoptions` (
  `ParentId` INT NULL,
  `ParentType` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cc_tasks` (
  `ItemId` INT NULL,
  `ItemType` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cc_tasksubscriptions` (
  `ServerId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CustomFieldValue` (
  `UserId` INT NULL,
  `ParentId` INT NULL,
  `ModuleId` TEXT NULL,
  `FieldId` INT NULL,
  `Value` TEXT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameHosting_GameServers` (
  `GameId` INT NULL,
  `DatacenterId` INT NULL,
  `ConnectionInfo` TEXT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameHosting_LocalServers` (
  `GameId` INT NULL,
  `RemoteServerId` INT NULL,
  `LocalPort` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `GameHosting_Services` (
  `GameId` INT NULL,
  `ConnectionInfo` TEXT NULL,
  `LocalServerId` INT NULL,
  `RemoteServerId` INT NULL,
  `ServerId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gameserver` (
  `serviceId` INT NOT NULL,
  `overrideStartupCmdLine` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`serviceId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gameServersLive` (
  `serviceId` INT NULL,
  `datacenterId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gh_appliedGameUpdates` (
  `serviceId` INT NULL,
  `uidName` TEXT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gsp_TeamSpeakServers` (
  `UserPackageId` INT NULL,
  `MaxClients` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `gsp_VoiceServers` (
  `UserPackageId` INT NULL,
  `MaxClients` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `HG_Game_Templates` (
  `id` INT NOT NULL,
  `EnableFastDL` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `mailbox` (
  `messageid` INT NOT NULL,
  `subject` TEXT NULL,
  `recipientids` TEXT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`messageid`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `usersmailbox` (
  `id` INT NOT NULL,
  `userid` INT NULL,
  `messageid` INT NULL,
  `readdate` DATETIME NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `snGamesUsers` (
  `UserId` INT NULL,
  `ConnectionInfo` TEXT NULL,
  `Password` TEXT NULL,
  `Port` TEXT NULL,
  `GameId` INT NULL,
  `AdminGame` INT NULL,
  `BillingId` TEXT NULL,
  `UserPackageId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblAutomatedScripts` (
  `ScriptId` INT NOT NULL,
  `Name` TEXT NULL,
  `Language` TEXT NULL,
  `Script` MEDIUMTEXT NULL,
  `IgnoreError` INT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ScriptId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblDefaultUserPermissions` (
  `PermissionType` INT NULL,
  `ModuleId` TEXT NULL,
  `PermissionId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblIPNs` (
  `Processed` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tblPermissions` (
  `ItemType` INT NULL,
  `ItemId1` INT NULL,
  `ItemId2` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tc_GameScripts` (
  `ScriptId` INT NOT NULL,
  `GameId` INT NOT NULL,
  `app_data` MEDIUMTEXT NULL,
  PRIMARY KEY (`ScriptId`, `GameId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TCA_GH_Ports` (
  `TS_Id` INT NULL,
  `Port` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `TCA_SECURITY_BANNED_IPS` (
  `IpAddress` TEXT NULL,
  `BanDate` DATETIME NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tcg_game_package_service` (
  `datacenterId` INT NULL,
  `app_data` MEDIUMTEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Other names the object joins use for the same rows.
CREATE VIEW `TCADatacenter` AS SELECT `datacenterId` AS `DatacenterId`, `name` AS `DatacenterName`, 0 AS `UseCustomDatacenterId` FROM `datacenters`;
CREATE VIEW `TCA_DataCenters` AS SELECT `datacenterId` AS `DC_Id`, `name` AS `DC_Name` FROM `datacenters`;
CREATE VIEW `gsp_Servers` AS SELECT `ServerId`, `Name` AS `ServerName` FROM `TCAServer`;
CREATE VIEW `gsp_Users` AS SELECT `user_id` AS `UserId`, `user_name` AS `Username` FROM `tc_users`;
CREATE VIEW `ModuleSupportCategories` AS SELECT `UserId`, `SupportCategoryId`, `Name` FROM `SupportCategory`;
CREATE VIEW `Ticket` AS SELECT * FROM `ModuleSupportTickets`;

-- Seed data: this server, its components, pages, roles, the administrator, settings, one game.
INSERT INTO `Settings` (`SettingName`, `SettingValue`) VALUES
 ('ModuleVersion_SolneZa', '1.0.0'),
 ('IsWebMaintenanceMode', 'false'),
 ('IsFtpMaintenanceMode', 'false'),
 ('DbRemoteEnabled', 'False'),
 ('WebProxyDebug', 'false');

INSERT INTO `datacenters` (`datacenterId`, `name`, `location`, `mysqlPluginIp`, `mysqlPluginRoot`, `mysqlPluginPassword`, `mysqlPluginPhpMyAdmin`) VALUES
 (1, 'Local', 'localhost', '', '', '', '');

INSERT INTO `TCAServer` (`ServerId`, `OwnerId`, `RealServerId`, `PrivateNetworkId`, `PrivateNetworkIp`, `DatacenterId`, `CustomFields`, `IsMaster`,
 `OperatingSystem`, `IP`, `SecurePort`, `AllowDirectFileTransfer`, `SupportsDirectFileTransfer`, `DirectFileTransferHostname`, `StandardPort`,
 `BindAllIPs`, `FirewallIP`, `Name`, `Enabled`, `DisableUpdates`, `MonitorVirtualDirectory`, `PublicVirtualDirectory`, `ControlPanelEnableBasicAuth`,
 `ControlPanelRealm`, `ControlPanelLogOutUrl`, `WindowsFirewallEnabled`, `uPnPPortForwardingEnabled`, `MonitorLogin`, `MonitorPassword`,
 `Affinity`, `NumaNode`, `Memory`, `DiskSpace`, `DiskDrive`, `BillingId`, `BillingStatus`, `PeakMemoryUsage`, `PeakCpuUsage`,
 `MySqlPluginUseDatacenter`, `MySqlPluginIp`, `MySqlPluginRoot`, `MySqlPluginPassword`, `MySqlPluginPhpMyAdmin`) VALUES
 (1, 0, 0, 0, '', 1, '', 1, 4, '127.0.0.1', 0, 0, 0, '', 8880, 0, '', 'localhost', 1, 1, 'SolneZa-Monitor', '/', 0, 'SolneZa', '', 0, 0, '', '',
  0, 0, 0, 0, '', '', 1, 0, 0, 0, '', '', '', '');

INSERT INTO `ServerIp` (`ServerId`, `IpAddress`, `IsPublic`, `Hostname`, `UserId`, `ResolveResellerHostname`) VALUES
 (1, '127.0.0.1', 1, 'localhost', 0, 0);

INSERT INTO `gsp_Modules` (`ModuleId`, `ServiceName`, `ModuleVersion`, `ModuleEnabled`, `ComponentDirectory`, `NameSpace`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 'SolneZa', '1.0.0', 1, '', 'SolneZa.MonitorLib'),
 ('TaskScheduler', 'TaskScheduler', '1.0.0', 1, '', 'SolneZa.TaskScheduler'),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 'GameHosting', '1.0.0', 1, '', 'SolneZa.GameHosting.Automation');

-- Game-hosting task steps (process ids as the callers build them: 231 ModsController/UpdatesController,
-- 214's deletion and workshop steps; the service pages and restart task details find 30-33 by their
-- Command; the create page 1, the repair 34); Command names the job AutomationProcesses.Start runs.
INSERT INTO `tblModuleProcess` (`ModuleId`, `ProcessId`, `TaskCategory`, `ProcessClass`, `Command`, `Name`, `Enabled`) VALUES
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 1, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'CreateGameServer', 'Create service', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 2, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'DeleteProcess', 'Delete service', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 8, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'InstallGameMod', 'Install mod', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 9, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'UnInstallGameMod', 'Uninstall mod', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 10, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'InstallGameUpdate', 'Install update', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 21, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'InstallWorkshopFile', 'Install workshop file', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 30, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'MoveService', 'Move service', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 31, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'ReinstallGameService', 'Reinstall service', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 32, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'InstallMapPack', 'Install map pack', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 33, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'RestartServer', 'Restart service', 1),
 ('d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9', 34, 0, 'SolneZa.GameHosting.Automation.AutomationProcesses, SolneZa.GameHosting.Automation', 'ReinstallServer', 'Repair services', 1);

-- The task scheduler's own steps (229 AutomationProcesses.Start, one process per command; ids chosen
-- here); ConfigUserControl is the UserControls row of the step's settings editor.
INSERT INTO `tblModuleProcess` (`ModuleId`, `ProcessId`, `TaskCategory`, `ProcessClass`, `Command`, `Name`, `Enabled`, `ConfigUserControl`) VALUES
 ('TaskScheduler', 1, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'CreateUser', 'Create user', 1, NULL),
 ('TaskScheduler', 2, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'DeleteUser', 'Delete user', 1, NULL),
 ('TaskScheduler', 3, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'AddPackage', 'Add package', 1, NULL),
 ('TaskScheduler', 4, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'RemovePackage', 'Remove package', 1, NULL),
 ('TaskScheduler', 5, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'PurgeLogs', 'Purge logs', 1, NULL),
 ('TaskScheduler', 6, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'PerformDatabaseBackup', 'Back up database', 1, 1),
 ('TaskScheduler', 7, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'PerformDatabaseRestore', 'Restore database', 1, NULL),
 ('TaskScheduler', 8, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'CompressFiles', 'Compress files', 1, 2),
 ('TaskScheduler', 9, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'BackupFilesToFTP', 'Back up files to FTP', 1, NULL),
 ('TaskScheduler', 10, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'PerformDatabaseMaintenance', 'Database maintenance', 1, NULL),
 ('TaskScheduler', 11, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'RunScript', 'Run script', 1, 3),
 ('TaskScheduler', 12, 2, 'SolneZa.TaskScheduler.Automation.AutomationProcesses, SolneZa.TaskScheduler.Automation', 'UpdateSolneZa', 'Update', 1, NULL);

INSERT INTO `UserControls` (`ModuleId`, `UserControlId`, `Name`, `UserControlPath`, `Enabled`) VALUES
 ('TaskScheduler', 1, 'Database backup settings', '~/Interface/Base/UserControls/ProcessBackupConfig.ascx', 1),
 ('TaskScheduler', 2, 'Compress settings', '~/Interface/Base/UserControls/ProcessCompressConfig.ascx', 1),
 ('TaskScheduler', 3, 'Script settings', '~/Interface/Base/UserControls/ProcessScript.ascx', 1);

-- The script engine the SDK runs by default (ScriptEngineManager.DefaultScriptEngine "ipy").
INSERT INTO `ScriptEngines` (`ScriptEngineId`, `Name`, `EmbeddedDotNet`, `ShortName`, `TypeName`) VALUES
 (1, 'IronPython', 1, 'ipy', 'SolneZa.SDK.Scripting.Engines.IronPythonEngine, SolneZa.SDK');

INSERT INTO `MonitorModule` (`ModuleId`, `ModuleName`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 'SolneZa'),
 ('TaskScheduler', 'Task Scheduler');

INSERT INTO `Modules` (`ModuleID`, `DisplayOrder`, `HasComponent`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 'SolneZa', 1),
 ('TaskScheduler', 'Task Scheduler', 1);

-- ComponentType: 0 Standard, 1 WebSite, 2 Service (Objects/ServerComponentType.vb).
INSERT INTO `MonitorComponent` (`ModuleId`, `ComponentId`, `ComponentType`, `DisplayOrder`, `IsVisible`, `Visible`, `Name`, `ShortName`,
 `Description`, `Description2`, `ComponentClass`, `ComponentRegKey`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 1, 1, 1, 1, 1, 'Monitor', 'Monitor', 'Monitor web services', '', 'SolneZa.MonitorLib.MonitorWebService, SolneZa.MonitorLib', ''),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 2, 1, 2, 1, 1, 'Control Panel', 'ControlPanel', 'Control panel web site', '', 'SolneZa.MonitorLib.PublicWebService, SolneZa.MonitorLib', ''),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 3, 2, 3, 1, 1, 'System Monitor', 'SystemMonitor', 'Memory, CPU and file transfer monitor', '', 'SolneZa.MonitorLib.SystemMonitor.Service, SolneZa.MonitorLib', ''),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 4, 2, 4, 1, 1, 'FTP Server', 'FtpServer', 'FTP and SFTP server', '', 'SolneZa.FtpServer.Service, SolneZa.FtpServer', ''),
 ('TaskScheduler', 1, 0, 5, 1, 1, 'Task Scheduler', 'TaskScheduler', 'Runs scheduled tasks', '', 'SolneZa.TaskScheduler.Service, SolneZa.TaskScheduler', '');

INSERT INTO `ModuleXref` (`ModuleID`, `ComponentID`, `Name`, `CommandName`, `Description`, `ComponentType`, `Visible`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 1, 'Monitor', 'Monitor', 'Monitor web services', 1, 1),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 2, 'Control Panel', 'ControlPanel', 'Control panel web site', 1, 1),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 3, 'System Monitor', 'SystemMonitor', 'Memory, CPU and file transfer monitor', 2, 1),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 4, 'FTP Server', 'FtpServer', 'FTP and SFTP server', 2, 1),
 ('TaskScheduler', 1, 'Task Scheduler', 'TaskScheduler', 'Runs scheduled tasks', 0, 1);

INSERT INTO `MonitorComponentEnabled` (`ModuleId`, `ComponentId`, `ServerId`, `SeparateProcess`, `MaxThreshold`, `MinThreshold`) VALUES
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 1, 1, 0, 0, 0),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 2, 1, 0, 0, 0),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 3, 1, 0, 0, 0),
 ('{E8EE0EB0-429C-4095-BA19-C583A92B35DC}', 4, 1, 0, 0, 0),
 ('TaskScheduler', 1, 1, 0, 0, 0);

INSERT INTO `CoreSecurityRoleTypes` (`CoreSecurityRoleTypeId`, `Name`, `IsActive`) VALUES
 (1, 'All', 1);

INSERT INTO `Pages` (`ModuleId`, `PageId`, `PageUrl`, `CoreSecurityRoleTypeId`, `RequiredCoreSecurityRoleTypeIds`, `RequiredRoleTypeIdsForMenu`) VALUES
 ('Core', 2, '~/Interface/Base/MailTemplates.aspx', 1, '', ''),
 ('Core', 16, '~/Interface/Base/MailServerSettings.aspx', 1, '', ''),
 ('Core', 27, '~/Interface/Base/About.aspx', 1, '', ''),
 ('Core', 29, '~/Interface/Base/CheckUpdates.aspx', 1, '', ''),
 ('Core', 32, '~/Interface/GameHosting/GameMailTemplates.aspx', 1, '', ''),
 ('Core', 35, '~/Interface/GameHosting/GameImportDialog.aspx', 1, '', ''),
 ('Core', 50, '~/Interface/GameHosting/GameKeys.aspx', 1, '', ''),
 ('Core', 55, '~/Interface/GameHosting/ServiceWebConsole.aspx', 1, '', ''),
 ('Core', 60, '~/Interface/GameHosting/UpdateServices.aspx', 1, '', ''),
 ('Core', 61, '~/Interface/GameHosting/GameTools.aspx', 1, '', ''),
 ('Core', 67, '~/Interface/GameHosting/ServiceExecuteScript.aspx', 1, '', ''),
 ('Core', 74, '~/Interface/GameHosting/ServiceLink.aspx', 1, '', ''),
 ('Core', 75, '~/Interface/GameHosting/GameScriptAllowedGamesDialog.aspx', 1, '', ''),
 ('Core', 80, '~/Interface/GameHosting/EditGlobalGameVariable.aspx', 1, '', ''),
 ('Core', 84, '~/Interface/GameHosting/ServiceActions.aspx', 1, '', ''),
 ('ffba656d-8c3e-44f1-9e6f-a9e2d4531a0f', 1, '~/Interface/TaskScheduler/TaskStatusPopup.aspx', 1, '', '');

INSERT INTO `SitePageModules` (`ModuleId`, `DisplayName`, `ShowOnMenu`, `SortOrder`) VALUES
 ('Core', 'Control Panel', 1, 1),
 ('ffba656d-8c3e-44f1-9e6f-a9e2d4531a0f', 'Task Scheduler', 0, 2);

INSERT INTO `SitePages` (`ModuleId`, `PageId`, `DisplayName`, `PageUrl`, `OverrideUrl`, `ShowOnMenu`, `SortOrder`, `Icon`, `CategoryId`) VALUES
 ('Core', 2, 'Mail Templates', '~/Interface/Base/MailTemplates.aspx', '', 1, 2, '', 0),
 ('Core', 16, 'Mail Server Settings', '~/Interface/Base/MailServerSettings.aspx', '', 1, 16, '', 0),
 ('Core', 27, 'About', '~/Interface/Base/About.aspx', '', 1, 27, '', 0),
 ('Core', 29, 'Check Updates', '~/Interface/Base/CheckUpdates.aspx', '', 1, 29, '', 0),
 ('Core', 32, 'Game Mail Templates', '~/Interface/GameHosting/GameMailTemplates.aspx', '', 1, 32, '', 0),
 ('Core', 35, 'Game Import', '~/Interface/GameHosting/GameImportDialog.aspx', '', 0, 35, '', 0),
 ('Core', 50, 'Game Keys', '~/Interface/GameHosting/GameKeys.aspx', '', 1, 50, '', 0),
 ('Core', 55, 'Web Console', '~/Interface/GameHosting/ServiceWebConsole.aspx', '', 0, 55, '', 0),
 ('Core', 60, 'Update Services', '~/Interface/GameHosting/UpdateServices.aspx', '', 1, 60, '', 0),
 ('Core', 61, 'Game Tools', '~/Interface/GameHosting/GameTools.aspx', '', 1, 61, '', 0),
 ('Core', 67, 'Execute Script', '~/Interface/GameHosting/ServiceExecuteScript.aspx', '', 0, 67, '', 0),
 ('Core', 74, 'Service Link', '~/Interface/GameHosting/ServiceLink.aspx', '', 0, 74, '', 0),
 ('Core', 75, 'Allowed Games', '~/Interface/GameHosting/GameScriptAllowedGamesDialog.aspx', '', 0, 75, '', 0),
 ('Core', 80, 'Global Game Variable', '~/Interface/GameHosting/EditGlobalGameVariable.aspx', '', 0, 80, '', 0),
 ('Core', 84, 'Service Actions', '~/Interface/GameHosting/ServiceActions.aspx', '', 0, 84, '', 0),
 ('ffba656d-8c3e-44f1-9e6f-a9e2d4531a0f', 1, 'Task Status', '~/Interface/TaskScheduler/TaskStatusPopup.aspx', '', 0, 1, '', 0);

INSERT INTO `Languages` (`LanguageId`, `Name`, `IsDefault`) VALUES
 ('en-US', 'English', 1);

INSERT INTO `tc_roles` (`role_id`, `display_name`, `enabled`, `is_sub_admin_role`, `is_admin_role`, `role_owner_id`, `reseller_theme_limit`) VALUES
 (1, 'Administrators', 1, 0, 1, 0, 1),
 (2, 'Users', 1, 0, 0, 0, 1);

-- Administrator: user admin, password Admin123! stored as User.vb does it:
-- password_hash = lowercase hex SHA-512 of password followed by password_salt.
INSERT INTO `tc_users` (`user_id`, `user_name`, `role_id`, `owner_id`, `status`, `billing_id`, `billing_status`, `subuser_owner_id`, `external_id`,
 `first_name`, `last_name`, `address1`, `address2`, `address3`, `city`, `state`, `country`, `zip`, `home_phone`, `mobile_phone`, `email1`, `email2`,
 `password`, `password_salt`, `password_hash`, `time_zone`, `last_login`, `last_login_ip`) VALUES
 (1, 'admin', 1, 0, 1, '', 1, 0, '', 'System', 'Administrator', '', '', '', '', '', 'US', '', '', '', 'admin@localhost', '',
  '', 'seedsalt01', '1b9632ed23d72fdca2ac406beddfc775c7a8196b77862f79a7dc8eb0ddf2cfc10586eea001d21f38b7f6b397a2843dd03fa996db4cd11057ef9e652139239488',
  'UTC', '1900-01-01 00:00:00', '');

INSERT INTO `SolneZa_Securitysetting` (`securitySettingId`, `DisableDecryptablePasswords`, `Captcha`, `ReCaptchaId`, `ReCaptchaPublicKey`,
 `ReCaptchaPrivateKey`, `MinPasswordLength`, `MinimumUpperCaseCharCount`, `MinimumNumericCharCount`, `MinimumNonAlphaNumericCharCount`, `secureType`,
 `EnforcePasswordRulesAdmins`, `EnforcePasswordRulesUsers`, `allowedIps`, `enforceIps`, `enforceIpsSubAdmins`, `neverBanInAllowedIps`, `enforceTwoStep`,
 `enforceTwoStepSubadmins`, `enforceTwoStepUsers`, `SendLoginNotification`, `SendLoginNotificationSubAdmins`, `EnableInvalidPasswordBan`,
 `EnableDDoSProtection`, `AttackModeActivateAnonymousRequests`, `MaxAnonymousRequestsPerMinute`, `MaxAnonymousRequestsPerIP`,
 `AttackModeMaxAnonymousRequestsPerIP`, `AttackModePermanentBlockInFirewall`) VALUES
 (1, 1, 0, '', '', '', 6, 0, 0, 0, 0, 0, 0, '', 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);

INSERT INTO `SolneZa_CompanyInfo` (`UserId`, `pkgGroupName`, `CompanyEmail`, `CompanyLogo`, `CompanyUrl`, `ControlPanelUrl`, `SignatureHtml`,
 `SignatureText`, `HeaderHtml`, `HeaderText`) VALUES
 (1, '', 'admin@localhost', '', 'http://localhost:8080/', 'http://localhost:8080/', '', '', '', '');

INSERT INTO `SolneZa_SmtpConfig` (`UserId`, `SendMethod`, `SecureMode`, `MailServer`, `MailServerPort`, `AuthenticateUser`, `AuthenticatePassword`,
 `DefaultFromName`, `DefaultFromEmail`, `UseDefault`, `SendFromMaster`) VALUES
 (1, 0, 0, 'localhost', 25, '', '', 'Control Panel', 'admin@localhost', 1, 0);

-- One game definition (Linux, OperatingSystem 4) to create services from: it launches the game-server
-- stand-in (stubs/GameServer: server.sh runs GameServer.exe, laid out in <GameFilesPath>/files) and is
-- queried with the Steam server query (219 QueryProtocols.SourceUtf8).
INSERT INTO `QueryProtocols` (`Name`, `Type`, `ClassName`, `Arguments`) VALUES
 ('SourceUtf8', 0, 'SolneZa.Monitor.GameHosting.WebServices.QueryProtocols.SourceUtf8, SolneZa.Monitor.GameHosting.WebServices', '');

INSERT INTO `GameHosting_Games` (`GameId`, `IsVoiceServer`, `OperatingSystem`, `Name`, `ServiceNameFromQuery`, `ExcludeFromLoadBalancing`, `ShortName`,
 `QueryProtocol`, `EnableCommunityImages`, `RConProtocol`, `RConCommands`, `PrivateRuleName`, `PrivateRuleValue`, `ExcludeRules`, `HostNameRule`,
 `MapRule`, `SlotsRule`, `ShowInCreateList`, `IsTemplate`, `MinSlots`, `MaxSlots`, `DefaultSlots`, `CustomHomeView`, `CustomStatusView`,
 `BackgroundImage`, `JoinUrl`) VALUES
 (1, 0, 4, 'Generic Game Server', 0, 0, 'generic', 'SourceUtf8', 0, 18, '', '', '', '', '', '', '', 1, 0, 1, 64, 16, '', '', '', '');

INSERT INTO `xgspaths` (`gameid`, `serviceid`, `relexe`, `relworkingdir`, `relsubadminfiles`, `relresellerfiles`, `reluserfiles`, `filesfoldername`,
 `enableexternaldownload`, `externaldownloadurl`, `externaldownloadsavename`, `externaldownloadextractoption`, `externaldownloadscriptengineid`,
 `externaldownloadscript`, `steamappid`, `steamconfirmagreement`, `skipexeerror`) VALUES
 (1, 0, 'server.sh', '', '', '', '', 'files', 0, '', '', 0, 0, '', '', 0, 1);

INSERT INTO `ta_GamePorts` (`gameId`, `onlyUsePrimaryIP`, `onlyUseDefaultPorts`, `supportsIpv6`, `gamePort`, `queryPort`, `rconPort`, `portIncrement`,
 `queryPortExpression`, `rconPortExpression`, `uniquePorts`, `enableBindIp`) VALUES
 (1, 0, 0, 0, 27015, 27015, 27015, 1, '', '', 0, 0);

INSERT INTO `FileOptions` (`GameId`, `CmdLine`, `FtpCmdLine`, `CustomCmdLine`, `PassiveCmdLine`, `CustomCmdLineParameterSelection`, `ServerSetupOptions`) VALUES
 (1, '', '', '', '', 0, '');

INSERT INTO `GameTextConsoles` (`GameId`, `ManagedInput`, `ManagedOutput`, `StopCommands`, `WaitForExit`) VALUES
 (1, 1, 1, 'quit', 1);

INSERT INTO `SDKGameWebConsoles` (`GameId`, `EnableWebConsole`, `OutputSource`, `InputSource`, `LogFile`, `PrintRConResponse`, `OutputFilters`) VALUES
 (1, 1, 0, 1, 'logs/server.log', 0, '');

INSERT INTO `GameGeneralConfig` (`GameId`, `ServiceId`, `StartOnCPU0`, `InteractWithDesktop`, `DFTCFGIcon`, `EnableLogViewer`, `LogExtensions`,
 `BrandedText`, `AddSpaceToBrandedText`, `BrandedTextAtEnd`, `BrandedTextRegularExpression`, `BrandedTextRegExCaseInsensitive`, `StopDelay`,
 `UserScheduledTasksLimit`, `UserScheduledMinTimeInterval`, `ForceConfigEditor`, `CollapseModGroups`, `ReuseKeysOnIP`) VALUES
 (1, 0, 0, 0, 0, 1, 'log,txt', '', 0, 0, '', 0, 5, 0, 0, 0, 0, 0);

INSERT INTO `DataSourceFields` (`ClassName`, `FieldName`, `HeaderText`, `ColumnType`, `IsDefault`, `ViewOrder`) VALUES
 ('SolneZa.SDK.Objects.CustomMailTemplate', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.CustomMailTemplate', 'Enabled', 'Enabled', 0, 1, 2),
 ('SolneZa.SDK.Objects.CustomMailTemplate', 'IsCustom', 'Custom', 0, 0, 3),
 ('SolneZa.SDK.Objects.Language', 'LanguageId', 'Language', 0, 1, 1),
 ('SolneZa.SDK.Objects.Language', 'Name', 'Name', 0, 1, 2),
 ('SolneZa.SDK.Objects.Language', 'IsDefault', 'Default', 0, 1, 3),
 ('SolneZa.GameHosting.SDK.Objects.Game', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.GameHosting.SDK.Objects.Game', 'ShortName', 'Short Name', 0, 1, 2),
 ('SolneZa.GameHosting.SDK.Objects.Game', 'QueryProtocol', 'Query Protocol', 0, 0, 3),
 ('SolneZa.GameHosting.SDK.Objects.GameKey', 'Key', 'Key', 0, 1, 1),
 ('SolneZa.GameHosting.SDK.Objects.GameKey', 'ServiceId', 'Service', 0, 1, 2),
 ('SolneZa.GameHosting.SDK.Objects.GameKey', 'Reusable', 'Reusable', 0, 0, 3),
 ('SolneZa.SDK.Objects.VirtualServer', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.VirtualServer', 'PrimaryIp', 'IP Address', 0, 1, 2),
 ('SolneZa.SDK.Objects.VirtualServer', 'Enabled', 'Enabled', 0, 1, 3),
 ('SolneZa.SDK.Objects.ModuleComponent', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.ModuleComponent', 'ModuleName', 'Module', 0, 1, 2),
 ('SolneZa.SDK.Objects.ModuleComponent', 'Description', 'Description', 0, 0, 3),
 ('SolneZa.Support.SDK.Objects.SupportCategory', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.CustomVariable', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.CustomVariable', 'DefaultValue', 'Default Value', 0, 1, 2),
 ('SolneZa.SDK.Objects.DefaultVariable', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.SDK.Objects.DefaultVariable', 'Description', 'Description', 0, 1, 2),
 ('SolneZa.TaskScheduler.SDK.Objects.RecurringTask', 'Name', 'Name', 0, 1, 1),
 ('SolneZa.TaskScheduler.SDK.Objects.RecurringTask', 'Enabled', 'Enabled', 0, 1, 2),
 ('SolneZa.TaskScheduler.SDK.Objects.RecurringTask', 'NextRunTime', 'Next Run', 0, 1, 3);
