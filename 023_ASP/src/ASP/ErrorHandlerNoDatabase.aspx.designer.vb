Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_errorhandlernodatabase_aspx
        Inherits Global.Web.Base.ErrorHandlerNoDatabase
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object
        Private Shared traceDataMethod As MethodInfo = LoadPageInspectorHelper("SetTraceData")

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/ErrorHandlerNoDatabase.aspx"
            If Not initialized Then
                Dim dependencies(0) As String
                dependencies(0) = "~/Interface/Base/ErrorHandlerNoDatabase.aspx"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Private Function BuildDocumentStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 136, 174, True})
            Return literal
        End Function

        Private Shared Function LoadPageInspectorHelper(helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub SetPageInspectorTraceData(parameters As Object())
            If traceDataMethod IsNot Nothing Then
                traceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Function BuildTitleLiteral() As LiteralControl
            Dim literal As New LiteralControl(" Error")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 344, 6, True})
            Return literal
        End Function

        Private Function BuildTitle() As HtmlTitle
            Dim pageTitle As New HtmlTitle()
            Dim titleText As LiteralControl = Me.BuildTitleLiteral()
            Dim parser As IParserAccessor = pageTitle
            parser.AddParsedSubObject(titleText)
            Me.SetPageInspectorTraceData(New Object() {pageTitle, Nothing, 337, 21, False})
            Return pageTitle
        End Function

        Private Function BuildHead() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim pageTitle As HtmlTitle = Me.BuildTitle()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(pageTitle)
            Me.SetPageInspectorTraceData(New Object() {head, Nothing, 310, 57, False})
            Return head
        End Function

        Private Function BuildBodyStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 367, 14, True})
            Return literal
        End Function

        Private Function BuildFormStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<div style=""margin-top:25px;margin-left:25px;"">" & vbCrLf & "    <div>")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 413, 60, True})
            Return literal
        End Function

        Private Function BuildControlLabelErrorMessage() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelErrorMessage = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "LabelErrorMessage"
            CType(label, IAttributeAccessor).SetAttribute("style", "color:red;font-weight:bold;")
            Me.SetPageInspectorTraceData(New Object() {label, Nothing, 473, 111, False})
            Return label
        End Function

        Private Function BuildErrorMessageEndLiteral() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "    ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 584, 12, True})
            Return literal
        End Function

        Private Function BuildExceptionStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 677, 40, True})
            Return literal
        End Function

        Private Function BuildControlLabelExceptionStack() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelExceptionStack = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "LabelExceptionStack"
            CType(label, IAttributeAccessor).SetAttribute("style", "color:red;font-weight:bold;")
            label.Text = "Exception:"
            Me.SetPageInspectorTraceData(New Object() {label, Nothing, 717, 131, False})
            Return label
        End Function

        Private Function BuildExceptionMiddleLiteral() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 848, 16, True})
            Return literal
        End Function

        Private Function BuildControlExceptionDetails() As HtmlGenericControl
            Dim details As New HtmlGenericControl("pre")
            ExceptionDetails = details
            details.ID = "ExceptionDetails"
            Me.SetPageInspectorTraceData(New Object() {details, Nothing, 864, 48, False})
            Return details
        End Function

        Private Function BuildControlPlaceHolderException() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderException = placeHolder
            placeHolder.ID = "PlaceHolderException"
            placeHolder.Visible = False
            Dim sectionStart As LiteralControl = Me.BuildExceptionStartLiteral()
            Dim caption As SolneZa.SDK.Web.UI.Label
            Dim captionEnd As LiteralControl
            Dim details As HtmlGenericControl
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(sectionStart)
            caption = Me.BuildControlLabelExceptionStack()
            parser.AddParsedSubObject(caption)
            captionEnd = Me.BuildExceptionMiddleLiteral()
            parser.AddParsedSubObject(captionEnd)
            details = Me.BuildControlExceptionDetails()
            parser.AddParsedSubObject(details)
            Me.SetPageInspectorTraceData(New Object() {placeHolder, Nothing, 596, 347, False})
            Return placeHolder
        End Function

        Private Function BuildWebExceptionSeparatorLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 943, 6, True})
            Return literal
        End Function

        Private Function BuildWebExceptionStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1033, 40, True})
            Return literal
        End Function

        Private Function BuildControlLabelWebExceptionStack() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelWebExceptionStack = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "LabelWebExceptionStack"
            CType(label, IAttributeAccessor).SetAttribute("style", "color:red;font-weight:bold;")
            label.Text = "Web Exception:"
            Me.SetPageInspectorTraceData(New Object() {label, Nothing, 1073, 138, False})
            Return label
        End Function

        Private Function BuildWebExceptionMiddleLiteral() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1211, 16, True})
            Return literal
        End Function

        Private Function BuildControlWebExceptionDetails() As HtmlGenericControl
            Dim details As New HtmlGenericControl("pre")
            WebExceptionDetails = details
            details.ID = "WebExceptionDetails"
            Me.SetPageInspectorTraceData(New Object() {details, Nothing, 1227, 51, False})
            Return details
        End Function

        Private Function BuildControlPlaceHolderWebException() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderWebException = placeHolder
            placeHolder.ID = "PlaceHolderWebException"
            placeHolder.Visible = False
            Dim sectionStart As LiteralControl = Me.BuildWebExceptionStartLiteral()
            Dim caption As SolneZa.SDK.Web.UI.Label
            Dim captionEnd As LiteralControl
            Dim details As HtmlGenericControl
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(sectionStart)
            caption = Me.BuildControlLabelWebExceptionStack()
            parser.AddParsedSubObject(caption)
            captionEnd = Me.BuildWebExceptionMiddleLiteral()
            parser.AddParsedSubObject(captionEnd)
            details = Me.BuildControlWebExceptionDetails()
            parser.AddParsedSubObject(details)
            Me.SetPageInspectorTraceData(New Object() {placeHolder, Nothing, 949, 360, False})
            Return placeHolder
        End Function

        Private Function BuildVersionSeparatorLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "    ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1309, 8, True})
            Return literal
        End Function

        Private Function BuildVersionStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1407, 40, True})
            Return literal
        End Function

        Private Function BuildControlLabel2() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            Label2 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label2"
            CType(label, IAttributeAccessor).SetAttribute("style", "color:red;font-weight:bold;")
            label.Text = "Environment Information:"
            Me.SetPageInspectorTraceData(New Object() {label, Nothing, 1447, 132, False})
            Return label
        End Function

        Private Function BuildVersionMiddleLiteral() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1579, 16, True})
            Return literal
        End Function

        Private Function BuildControlVersionDetails() As HtmlGenericControl
            Dim details As New HtmlGenericControl("pre")
            VersionDetails = details
            details.ID = "VersionDetails"
            Me.SetPageInspectorTraceData(New Object() {details, Nothing, 1595, 46, False})
            Return details
        End Function

        Private Function BuildControlPlaceHolderVersionInformation() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderVersionInformation = placeHolder
            placeHolder.ID = "PlaceHolderVersionInformation"
            placeHolder.Visible = False
            Dim sectionStart As LiteralControl = Me.BuildVersionStartLiteral()
            Dim caption As SolneZa.SDK.Web.UI.Label
            Dim captionEnd As LiteralControl
            Dim details As HtmlGenericControl
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(sectionStart)
            caption = Me.BuildControlLabel2()
            parser.AddParsedSubObject(caption)
            captionEnd = Me.BuildVersionMiddleLiteral()
            parser.AddParsedSubObject(captionEnd)
            details = Me.BuildControlVersionDetails()
            parser.AddParsedSubObject(details)
            Me.SetPageInspectorTraceData(New Object() {placeHolder, Nothing, 1317, 355, False})
            Return placeHolder
        End Function

        Private Function BuildFormEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf & "    ")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1672, 14, True})
            Return literal
        End Function

        Private Function BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim formStart As LiteralControl = Me.BuildFormStartLiteral()
            Dim errorMessage As SolneZa.SDK.Web.UI.Label
            Dim errorMessageEnd As LiteralControl
            Dim exceptionSection As SolneZa.SDK.Web.UI.PlaceHolder
            Dim webExceptionSeparator As LiteralControl
            Dim webExceptionSection As SolneZa.SDK.Web.UI.PlaceHolder
            Dim versionSeparator As LiteralControl
            Dim versionSection As SolneZa.SDK.Web.UI.PlaceHolder
            Dim formEnd As LiteralControl
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(formStart)
            errorMessage = Me.BuildControlLabelErrorMessage()
            parser.AddParsedSubObject(errorMessage)
            errorMessageEnd = Me.BuildErrorMessageEndLiteral()
            parser.AddParsedSubObject(errorMessageEnd)
            exceptionSection = Me.BuildControlPlaceHolderException()
            parser.AddParsedSubObject(exceptionSection)
            webExceptionSeparator = Me.BuildWebExceptionSeparatorLiteral()
            parser.AddParsedSubObject(webExceptionSeparator)
            webExceptionSection = Me.BuildControlPlaceHolderWebException()
            parser.AddParsedSubObject(webExceptionSection)
            versionSeparator = Me.BuildVersionSeparatorLiteral()
            parser.AddParsedSubObject(versionSeparator)
            versionSection = Me.BuildControlPlaceHolderVersionInformation()
            parser.AddParsedSubObject(versionSection)
            formEnd = Me.BuildFormEndLiteral()
            parser.AddParsedSubObject(formEnd)
            Me.SetPageInspectorTraceData(New Object() {pageForm, Nothing, 381, 1312, False})
            Return pageForm
        End Function

        Private Function BuildDocumentEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Me.SetPageInspectorTraceData(New Object() {literal, Nothing, 1693, 18, True})
            Return literal
        End Function

        Private Sub BuildControlTree(ctrl As interface_base_errorhandlernodatabase_aspx)
            ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            ctrl.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            Dim documentStart As LiteralControl = Me.BuildDocumentStartLiteral()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim pageForm As HtmlForm
            Dim documentEnd As LiteralControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(documentStart)
            head = Me.BuildHead()
            parser.AddParsedSubObject(head)
            bodyStart = Me.BuildBodyStartLiteral()
            parser.AddParsedSubObject(bodyStart)
            pageForm = Me.BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            documentEnd = Me.BuildDocumentEndLiteral()
            parser.AddParsedSubObject(documentEnd)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 1277183901
        End Function

        Public Overrides Sub ProcessRequest(requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
