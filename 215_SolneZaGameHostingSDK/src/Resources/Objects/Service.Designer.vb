Option Strict On
Option Explicit On

Namespace Resources.Objects
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Service
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.Service"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject,Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager,Nothing) Then
                    Global.System.Threading.Monitor.Enter(Service.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager,Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.Service", GetType(Service).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Service.InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property Message_GraphDateRange() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphDateRange",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphDateRange", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GraphXDateLabel() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphXDateLabel",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphXDateLabel", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GraphXTimeLabel() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphXTimeLabel",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphXTimeLabel", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GraphYMemoryLabel() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphYMemoryLabel",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphYMemoryLabel", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GraphYPlayersLabel() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphYPlayersLabel",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphYPlayersLabel", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GraphYProcessorLabel() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_GraphYProcessorLabel",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_GraphYProcessorLabel", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_IpAddressInUse() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_IpAddressInUse",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_IpAddressInUse", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_MemoryGraph() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_MemoryGraph",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_MemoryGraph", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_PlayersGraph() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_PlayersGraph",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_PlayersGraph", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_Processing() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_Processing",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_Processing", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ProcessorGraph() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ProcessorGraph",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ProcessorGraph", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_Saved",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_Saved", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ServerDisabled() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ServerDisabled",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ServerDisabled", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ServiceEnabled() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ServiceEnabled",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ServiceEnabled", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ServiceIsSuspended() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ServiceIsSuspended",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ServiceIsSuspended", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ServiceNotFound() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ServiceNotFound",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ServiceNotFound", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_ServiceSuspended() As String
            Get
                Dim result As String =  _
                    Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                        Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                        _fullClassName,  _
                        "Message_ServiceSuspended",  _
                        Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(result,Nothing) Then
                    Return ResourceManager.GetString("Message_ServiceSuspended", _resourceCulture)
                Else
                    Return CType(result,String)
                End If
            End Get
        End Property
        
        Public Shared Function Message_GraphDateRangeFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_GraphDateRange",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_GraphDateRange
            End If
            Return String.Format(_resourceCulture, Message_GraphDateRange, arg0, arg1)
        End Function
        
        Public Shared Function Message_IpAddressInUseFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_IpAddressInUse",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_IpAddressInUse
            End If
            Return String.Format(_resourceCulture, Message_IpAddressInUse, arg0, arg1)
        End Function
        
        Public Shared Function Message_MemoryGraphFormat(ByVal arg0 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_MemoryGraph",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_MemoryGraph
            End If
            Return String.Format(_resourceCulture, Message_MemoryGraph, arg0)
        End Function
        
        Public Shared Function Message_PlayersGraphFormat(ByVal arg0 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_PlayersGraph",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_PlayersGraph
            End If
            Return String.Format(_resourceCulture, Message_PlayersGraph, arg0)
        End Function
        
        Public Shared Function Message_ProcessorGraphFormat(ByVal arg0 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_ProcessorGraph",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_ProcessorGraph
            End If
            Return String.Format(_resourceCulture, Message_ProcessorGraph, arg0)
        End Function
        
        Public Shared Function Message_ServiceNotFoundFormat(ByVal arg0 As Object) As String
            Dim test0 As String =  _
                Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText( _
                    Global.System.Reflection.Assembly.GetExecutingAssembly.FullName,  _
                    _fullClassName,  _
                    "Message_ServiceNotFound",  _
                    Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(test0,Nothing) Then
                Dim test1 As String = Message_ServiceNotFound
            End If
            Return String.Format(_resourceCulture, Message_ServiceNotFound, arg0)
        End Function
        
        Public Shared ReadOnly Property Message_VariableNameDoesNotExistFormat() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_VariableNameDoesNotExistFormat", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_VariableNameDoesNotExistFormat", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property

        Public Class ResourceNames
            
            Public Const Message_GraphDateRange As String = "Message_GraphDateRange"
            
            Public Const Message_GraphXDateLabel As String = "Message_GraphXDateLabel"
            
            Public Const Message_GraphXTimeLabel As String = "Message_GraphXTimeLabel"
            
            Public Const Message_GraphYMemoryLabel As String = "Message_GraphYMemoryLabel"
            
            Public Const Message_GraphYPlayersLabel As String = "Message_GraphYPlayersLabel"
            
            Public Const Message_GraphYProcessorLabel As String = "Message_GraphYProcessorLabel"
            
            Public Const Message_IpAddressInUse As String = "Message_IpAddressInUse"
            
            Public Const Message_MemoryGraph As String = "Message_MemoryGraph"
            
            Public Const Message_PlayersGraph As String = "Message_PlayersGraph"
            
            Public Const Message_Processing As String = "Message_Processing"
            
            Public Const Message_ProcessorGraph As String = "Message_ProcessorGraph"
            
            Public Const Message_Saved As String = "Message_Saved"
            
            Public Const Message_ServerDisabled As String = "Message_ServerDisabled"
            
            Public Const Message_ServiceEnabled As String = "Message_ServiceEnabled"
            
            Public Const Message_ServiceIsSuspended As String = "Message_ServiceIsSuspended"
            
            Public Const Message_ServiceNotFound As String = "Message_ServiceNotFound"
            
            Public Const Message_ServiceSuspended As String = "Message_ServiceSuspended"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
