Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The task scheduler's messages (TaskExecutor), looked up in Resources.resx beside this file.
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
                    resourceMan = New Global.System.Resources.ResourceManager("SolneZa.TaskScheduler.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ERR_TASK_NUL_CONTROL() As String
            Get
                Return ResourceManager.GetString("ERR_TASK_NUL_CONTROL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERR_TASK_REMOTE_STEP() As String
            Get
                Return ResourceManager.GetString("ERR_TASK_REMOTE_STEP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERR_TASK_SAVE() As String
            Get
                Return ResourceManager.GetString("ERR_TASK_SAVE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERR_TASK_STEP_REGEN() As String
            Get
                Return ResourceManager.GetString("ERR_TASK_STEP_REGEN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERR_TASK_STEP_SAVE() As String
            Get
                Return ResourceManager.GetString("ERR_TASK_STEP_SAVE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LOG_STATUS_UPDATE() As String
            Get
                Return ResourceManager.GetString("LOG_STATUS_UPDATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LOG_STATUS_UPDATE_ERROR() As String
            Get
                Return ResourceManager.GetString("LOG_STATUS_UPDATE_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LOG_TASK_NULLSERVER() As String
            Get
                Return ResourceManager.GetString("LOG_TASK_NULLSERVER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LOG_TASK_SERVER_CMD() As String
            Get
                Return ResourceManager.GetString("LOG_TASK_SERVER_CMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LOG_TASK_SKIP_PRELIM() As String
            Get
                Return ResourceManager.GetString("LOG_TASK_SKIP_PRELIM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MEM_MANAGEMENT() As String
            Get
                Return ResourceManager.GetString("MEM_MANAGEMENT", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
