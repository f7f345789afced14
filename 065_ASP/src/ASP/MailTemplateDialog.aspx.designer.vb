Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI

Namespace ASP
    <CompilerGlobalScope()>
    Public Class interface_gamehosting_mailtemplatedialog_aspx
        Inherits Global.Web.GameHosting.MailTemplateDialog
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/MailTemplateDialog.aspx"
            If Not initialized Then
                Dim dependencies(6) As String
                dependencies(0) = "~/Interface/GameHosting/MailTemplateDialog.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
                dependencies(2) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/MailTemplate.ascx"
                dependencies(4) = "~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx"
                dependencies(5) = "~/Interface/Base/UserControls/ObjectSelection/Roles.ascx"
                dependencies(6) = "~/Interface/Base/UserControls/ObjectSelection/Variables.ascx"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Private Function BuildLiteralControl2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim control As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "TabToolBar1"
            Return control
        End Function

        Private Function BuildLiteralControl3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    <table cellspacing=""0"" cellpadding=""0"" border=""0"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">")
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function BuildControlHiddenFieldTemplate() As SolneZa.SDK.Web.UI.HiddenField
            Dim field As New SolneZa.SDK.Web.UI.HiddenField()
            HiddenFieldTemplate = field
            DirectCast(field, Control).TemplateControl = Me
            DirectCast(field, Control).ID = "HiddenFieldTemplate"
            Return field
        End Function

        Private Function BuildLiteralControl4() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "            ")
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function BuildControlMailTemplate1() As interface_base_usercontrols_mailtemplate_ascx
            Dim control As New interface_base_usercontrols_mailtemplate_ascx()
            MailTemplate1 = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "MailTemplate1"
            Return control
        End Function

        Private Function BuildLiteralControl5() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    ")
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Function BuildControlRadScriptBlock1() As Telerik.Web.UI.RadScriptBlock
            Dim block As New Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = block
            DirectCast(block, Control).TemplateControl = Me
            DirectCast(block, Control).ID = "RadScriptBlock1"
            DirectCast(block, Control).SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
            Return block
        End Function

        Private Sub RenderRadScriptBlock1(writer As HtmlTextWriter, parameterContainer As Control)
            writer.Write(vbCrLf & "        <script type=""text/javascript"">        " & vbCrLf & "        function SetTemplateAndClose()" & vbCrLf & "        {" & vbCrLf & "            GetRadWindow().BrowserWindow.$get('")
            writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("template")))
            writer.Write("').value = $get('")
            writer.Write(DirectCast(HiddenFieldTemplate, Control).ClientID)
            writer.Write("').value;" & vbCrLf & "            GetRadWindow().close();" & vbCrLf & "        }" & vbCrLf & "        " & vbCrLf & "        ")
            If Not Me.IsPostBack Then
                writer.Write(vbCrLf & "        function LoadTemplate()" & vbCrLf & "        {" & vbCrLf & "            var template=GetRadWindow().BrowserWindow.$get('")
                writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("template")))
                writer.Write("').value;" & vbCrLf & "            $get('")
                writer.Write(DirectCast(HiddenFieldTemplate, Control).ClientID)
                writer.Write("').value = template;" & vbCrLf & "            $get('")
                writer.Write(Me.Form.ClientID)
                writer.Write("').submit();" & vbCrLf & "            Sys.Application.remove_load(LoadTemplate);" & vbCrLf & "        }" & vbCrLf & "        ")
            End If
            writer.Write(vbCrLf & "        </script>" & vbCrLf & "    ")
        End Sub

        Private Function BuildLiteralControl6() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        Private Sub BuildControlContent1(container As Control)
            Dim literal2 As LiteralControl = BuildLiteralControl2()
            Dim tabToolBar As interface_base_usercontrols_tabtoolbar_ascx
            Dim literal3 As LiteralControl
            Dim hiddenField As SolneZa.SDK.Web.UI.HiddenField
            Dim literal4 As LiteralControl
            Dim mailTemplate As interface_base_usercontrols_mailtemplate_ascx
            Dim literal5 As LiteralControl
            Dim scriptBlock As Telerik.Web.UI.RadScriptBlock
            Dim literal6 As LiteralControl
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal2)
            tabToolBar = BuildControlTabToolBar1()
            parser.AddParsedSubObject(tabToolBar)
            literal3 = BuildLiteralControl3()
            parser.AddParsedSubObject(literal3)
            hiddenField = BuildControlHiddenFieldTemplate()
            parser.AddParsedSubObject(hiddenField)
            literal4 = BuildLiteralControl4()
            parser.AddParsedSubObject(literal4)
            mailTemplate = BuildControlMailTemplate1()
            parser.AddParsedSubObject(mailTemplate)
            literal5 = BuildLiteralControl5()
            parser.AddParsedSubObject(literal5)
            scriptBlock = BuildControlRadScriptBlock1()
            parser.AddParsedSubObject(scriptBlock)
            literal6 = BuildLiteralControl6()
            parser.AddParsedSubObject(literal6)
        End Sub

        Private Sub BuildControlTree(page As interface_gamehosting_mailtemplatedialog_aspx)
            page.Title = ""
            page.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
            DirectCast(page, SolneZa.SDK.Web.UI.Page).IsDialog = True
            page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            page.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -2044605540
        End Function

        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
