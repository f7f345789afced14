Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The SFTP service's messages (ServiceSftp), looked up in Resources.resx beside this file.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SolneZa.FtpServer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Message_AccountIsDisabled() As String
            Get
                Return ResourceManager.GetString("Message_AccountIsDisabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_AuthenticationFailed() As String
            Get
                Return ResourceManager.GetString("Message_AuthenticationFailed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_CustomRejectedIp() As String
            Get
                Return ResourceManager.GetString("Message_CustomRejectedIp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceAccessDenied() As String
            Get
                Return ResourceManager.GetString("Message_ServiceAccessDenied", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceFtpName() As String
            Get
                Return ResourceManager.GetString("Message_ServiceFtpName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceHasResumed1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceHasResumed1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsDisabled1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsDisabled1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsDisabled2() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsDisabled2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsPaused1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsPaused1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsPaused3() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsPaused3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStarted1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStarted1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStarted2() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStarted2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStarted3() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStarted3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStarting1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStarting1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStarting2() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStarting2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStopped1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStopped1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStopped2() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStopped2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServiceIsStopping1() As String
            Get
                Return ResourceManager.GetString("Message_ServiceIsStopping1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_ServicePausedResumed2() As String
            Get
                Return ResourceManager.GetString("Message_ServicePausedResumed2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message_UserHasNoVirtualDirectoriesAssigned() As String
            Get
                Return ResourceManager.GetString("Message_UserHasNoVirtualDirectoriesAssigned", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
