Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.Monitor.GameHosting.WebServices.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property OnlineStatusOnline() As String
            Get
                Return ResourceManager.GetString("OnlineStatusOnline", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OnlineStatusOffline() As String
            Get
                Return ResourceManager.GetString("OnlineStatusOffline", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PlayerTimeAndPing() As String
            Get
                Return ResourceManager.GetString("PlayerTimeAndPing", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BungeeServerEmpty() As String
            Get
                Return ResourceManager.GetString("BungeeServerEmpty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BungeeServerError_FirstByteAddressedWithoutServerError() As String
            Get
                Return ResourceManager.GetString("BungeeServerError_FirstByteAddressedWithoutServerError", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
