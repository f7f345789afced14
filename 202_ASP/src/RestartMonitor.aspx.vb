' Builds and renders the restart-monitor dialog: a label and an image inside a centered table in
' the Dialog master page's main placeholder, followed by a Cancel button. FrameworkInitialize sets
' the string resource pointer, builds the control tree, and then adds the file dependencies that
' the first constructor run gathered. Building the tree registers __BuildControlContent1 as the
' content template. At render time __RenderContent1 writes the markup around the two child
' controls. When a 'key' query value other than 'repo-restart' is given, it also emits script that
' sends the top window to the 'redirect' query value if IsNavigableUrl accepts it, or to a fixed
' relative path otherwise.
Imports System.Web
Imports System.Web.UI

Namespace ASP
''' <summary>
''' Implementing both session interfaces gives the page session state with read-only access.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_configuration_restartmonitor_aspx
    Inherits Web.Configuration.RestartMonitor
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' These are shared by every instance. The first constructor run fills the resource and
    ''' dependency fields, then sets this flag so later instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Configuration/RestartMonitor.aspx"
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/Interface/Configuration/RestartMonitor.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False stops ASP.NET from wiring handlers by method name, so page event handlers
    ''' must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMessage() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelMessage = control
        control.TemplateControl = Me
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me)
        control.EnableViewState = False
        control.ID = "LabelMessage"
        control.Text = "Please wait while the monitor is restarted"
        Return control
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As SolneZa.SDK.Web.UI.Image
        Dim control As New SolneZa.SDK.Web.UI.Image()
        Me.Image2 = control
        control.TemplateControl = Me
        control.SkinID = "MonitorRestartingImage"
        control.ApplyStyleSheetSkin(Me)
        control.EnableViewState = False
        control.ID = "Image2"
        control.AlternateText = " "
        Return control
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The label is added first and the image second. __RenderContent1 depends on this order
        ' because it renders Controls(0) and Controls(1) by index.
        Dim label As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMessage()
        Dim image As SolneZa.SDK.Web.UI.Image
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(label)
        image = Me.__BuildControlImage2()
        parser.AddParsedSubObject(image)
        ' Rendering is handed to __RenderContent1, which interleaves the static markup with the
        ' two parsed children.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "<table style=""height:100%;width:100%;"">" & vbCrLf & "<tr>" & vbCrLf & "    <td valign=""middle"" align=""center"" style=""height:100%;width:100%;"">" & vbCrLf & "            ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "            <br />" & vbCrLf & "            <br />" & vbCrLf & "            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "            <br />" & vbCrLf & "            <br />" & vbCrLf & "            <input type=""button"" value=""Cancel"" class=""Button CancelButton"" onclick=""CancelRestartDialog();"" />" & vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf & "    ")
        ' Script is written only when 'key' is non-empty and not exactly 'repo-restart'. With no
        ' key, or with that value, output ends after the table.
        If Not String.IsNullOrEmpty(Me.Request.QueryString("key")) AndAlso Me.Request.QueryString("key") <> "repo-restart" Then
            Me.WriteUTF8ResourceString(__w, 0, 870, True)
            ' An empty redirect, or one IsNavigableUrl rejects, falls back to the fixed path
            ' "../../../". An accepted value is checked in trimmed form but written as received,
            ' through JavaScriptStringEncode, which escapes quotes and backslashes inside the
            ' string literal.
            If String.IsNullOrEmpty(Me.Request.QueryString("redirect")) OrElse Not IsNavigableUrl(Me.Request.QueryString("redirect")) Then
                __w.Write(vbCrLf & "                    window.parent.top.location = ""../../../"";" & vbCrLf & "                    ")
            Else
                __w.Write(vbCrLf & "                    window.parent.top.location = """)
                __w.Write(HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("redirect")))
                __w.Write(""";" & vbCrLf & "                    ")
            End If
            __w.Write(vbCrLf & "                } else {" & vbCrLf & "                    window.parent.location = ""../../"";" & vbCrLf & "                }" & vbCrLf & "                " & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & "    ")
        End If
    End Sub

    Private Shared Function IsNavigableUrl(ByVal url As String) As Boolean
        Dim trimmed As String = url.Trim()
        Dim parsed As System.Uri = Nothing
        If System.Uri.TryCreate(trimmed, System.UriKind.Absolute, parsed) Then
            Return parsed.Scheme = System.Uri.UriSchemeHttp OrElse parsed.Scheme = System.Uri.UriSchemeHttps
        End If
        ' The scan stops at the first '/', '?', '#' or '\'. A control character or a colon before
        ' that point rejects the URL. So "../Settings.aspx" returns True, while "a b:c" fails at
        ' the colon.
        For Each c As Char In trimmed
            If Char.IsControl(c) Then Return False
            If c = "/"c OrElse c = "?"c OrElse c = "#"c OrElse c = "\"c Then Exit For
            If c = ":"c Then Return False
        Next
        Return True
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_configuration_restartmonitor_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
        __ctrl.IsDialog = True
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        ' The content template fills the master page's "ContentPlaceHolderMain" and is
        ' instantiated later, not here.
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer is set before the tree is built so that rendering can read from it.
        ' The shared dependencies are attached only after the tree exists.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -741259756
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
