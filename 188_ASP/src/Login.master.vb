' Builds the login master page's control tree when the page framework initializes it.
' FrameworkInitialize calls __BuildControlTree, which calls one builder per markup piece in order:
' doctype and html literal, head, body literal, server form, and closing literal. Each builder
' hands its control to an optional trace helper, which is looked up once by reflection and skipped
' when absent. The form contains the main ContentPlaceHolder, which is filled from the content
' page's template for that placeholder when one exists.
Namespace ASP
    Partial Public Class app_themes_code_default_login_master
        Inherits SolneZa.SDK.Web.UI.MasterPage

        ''' <summary>
        ''' Backing store for the main placeholder's template; the property can set it, and
        ''' __BuildControlContentPlaceHolderMain can overwrite it from ContentTemplates.
        ''' </summary>
        Private __Template_ContentPlaceHolderMain As System.Web.UI.ITemplate
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' A shared initializer runs once per type, so the reflection lookup happens once per
        ''' AppDomain; Nothing means tracing is unavailable and every trace call does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/App_Themes_Code/Default/Login.master"
            If Not __initialized Then
                __initialized = True
            End If
            ' Registers the placeholder name with the master page so content pages can supply
            ' content for it.
            Me.ContentPlaceHolders.Add("contentplaceholdermain")
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is some other profile
                ' type.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Web.UI.TemplateContainer(GetType(SolneZa.SDK.Web.UI.MasterPage))>
        <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)>
        Public Overridable Property Template_ContentPlaceHolderMain As System.Web.UI.ITemplate
            Get
                Return __Template_ContentPlaceHolderMain
            End Get
            Set(value As System.Web.UI.ITemplate)
                __Template_ContentPlaceHolderMain = value
            End Set
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' Opens the document with the doctype and the html element, which the literal built by
            ' __BuildControl__control8 closes.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' The trace array holds the control, Nothing, two numbers and a flag; in this class
            ' the flag is True for every literal and False for every server control.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 68, 170, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
            ' Passing False for throwOnError makes a missing assembly or type return Nothing
            ' instead of throwing, so the page still builds without the helper.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method has that name, which also turns
                ' tracing off.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' A Nothing target means a shared method is called; any exception it throws
                ' arrives wrapped in TargetInvocationException and stops the control build.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlMeta
            Dim meta As New System.Web.UI.HtmlControls.HtmlMeta()
            DirectCast(meta, System.Web.UI.IAttributeAccessor).SetAttribute("http-equiv", "Page-Enter")
            meta.Content = "Alpha(opacity=100)"
            Me.__PageInspector_SetTraceData(New Object() {meta, Nothing, 276, 61, False})
            Return meta
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlTitle
            Dim title As New System.Web.UI.HtmlControls.HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 343, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            ' The head is stored in Head1 before its children are added, so page code can reach it
            ' by that member.
            Dim headControl As New System.Web.UI.HtmlControls.HtmlHead("head")
            Head1 = headControl
            headControl.ID = "Head1"
            Dim meta As System.Web.UI.HtmlControls.HtmlMeta = __BuildControl__control3()
            Dim title As System.Web.UI.HtmlControls.HtmlTitle
            Dim parser As System.Web.UI.IParserAccessor = headControl
            ' Meta is added before the title, so it renders first inside the head.
            parser.AddParsedSubObject(meta)
            title = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            Me.__PageInspector_SetTraceData(New Object() {headControl, Nothing, 238, 129, False})
            Return headControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<body class=""LoginMainBody"">" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 367, 36, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 440, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlContentPlaceHolderMain() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim placeHolder As New System.Web.UI.WebControls.ContentPlaceHolder()
            ContentPlaceHolderMain = placeHolder
            placeHolder.ID = "ContentPlaceHolderMain"
            ' When ContentTemplates exists, its entry replaces any template set through the
            ' property. If the content page supplies no content for this id, the lookup gives
            ' Nothing and the field is cleared.
            If Me.ContentTemplates IsNot Nothing Then
                __Template_ContentPlaceHolderMain = CType(Me.ContentTemplates("ContentPlaceHolderMain"), System.Web.UI.ITemplate)
            End If
            ' With no template the placeholder stays empty and renders nothing between the form's
            ' whitespace literals.
            If __Template_ContentPlaceHolderMain IsNot Nothing Then
                ' The content page's template is instantiated into this placeholder, so its
                ' controls become children of the form.
                Me.InstantiateInContentPlaceHolder(placeHolder, __Template_ContentPlaceHolderMain)
            End If
            Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 450, 92, False})
            Return placeHolder
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 542, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlaspnetForm() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            aspnetForm = form
            form.ID = "aspnetForm"
            Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control6()
            Dim placeHolder As System.Web.UI.WebControls.ContentPlaceHolder
            Dim closingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = form
            ' The children are added in markup order: leading whitespace, then the placeholder,
            ' then trailing whitespace. Reordering these calls changes the rendered output.
            parser.AddParsedSubObject(openingLiteral)
            placeHolder = __BuildControlContentPlaceHolderMain()
            parser.AddParsedSubObject(placeHolder)
            closingLiteral = __BuildControl__control7()
            parser.AddParsedSubObject(closingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 403, 152, False})
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            ' Closes the body opened by __BuildControl__control5 and the html opened by
            ' __BuildControl__control2. Together these literals wrap the server head and form.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 555, 20, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As app_themes_code_default_login_master)
            Dim docTypeLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim headControl As System.Web.UI.HtmlControls.HtmlHead
            Dim bodyLiteral As System.Web.UI.LiteralControl
            Dim form As System.Web.UI.HtmlControls.HtmlForm
            Dim endLiteral As System.Web.UI.LiteralControl
            ' The children are added through IParserAccessor in markup order. For example,
            ' swapping the head and body calls would render the head inside the body.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(docTypeLiteral)
            headControl = __BuildControlHead1()
            parser.AddParsedSubObject(headControl)
            bodyLiteral = __BuildControl__control5()
            parser.AddParsedSubObject(bodyLiteral)
            form = __BuildControlaspnetForm()
            parser.AddParsedSubObject(form)
            endLiteral = __BuildControl__control8()
            parser.AddParsedSubObject(endLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, and then the tree is built so that the controls
            ' exist before later page lifecycle stages.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
