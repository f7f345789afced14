' Collects user-facing info, warning and error messages as skinned labels and shows them either
' inside this panel or, when UseToolTip is set, in a page tooltip. The Show methods build a label
' and pass it to AddMessage, which picks the target container by comparing the label's SkinID with
' the configured skin IDs. The same method counts messages in _messageCount and configures and
' shows the tooltip on the first one. In tooltip mode, error and warning labels gather in two
' panels that are never added to the page. At PreRender those panels are rendered to HTML and
' handed to a client-side script. On MVC-themed pages, ShowMessage raises a radalert dialog
' instead of adding a label.
Option Explicit On
Option Strict On
Imports Telerik.Web.UI
Imports System.Web
Imports System.Web.UI
Imports System.Text
Imports System.IO
Imports System.ComponentModel
Imports System.Web.UI.WebControls

Namespace UI

    <ToolboxData("<{0}:Message runat=server />")>
    Public Class Message
        Inherits Panel

        ''' <summary>
        ''' Counts the labels added through AddMessage in this request. It is not kept in view
        ''' state, so it starts at zero on every request, and the value 1 triggers the tooltip
        ''' setup.
        ''' </summary>
        Private _messageCount As Integer = 0
        ''' <summary>
        ''' errorText and warningText are only used in tooltip mode and are never added to the
        ''' control tree. They are read back as HTML in ErrorText_PreRender.
        ''' </summary>
        Private errorText As New System.Web.UI.WebControls.Panel()
        Private warningText As New System.Web.UI.WebControls.Panel()

        ''' <summary>
        ''' The skin ID getters fall back to their defaults without writing them to view state.
        ''' </summary>
        <DefaultValue(GetType(String), "MessageLabel")>
        Public Property MessageSkinID As String
            Get
                If ViewState("MessageSkinID") Is Nothing Then Return "MessageLabel"
                Return CType(ViewState("MessageSkinID"), String)
            End Get
            Set(ByVal value As String)
                ViewState("MessageSkinID") = value
            End Set
        End Property


        <DefaultValue(GetType(String), "WarningLabel")>
        Public Property WarningSkinID As String
            Get
                If ViewState("WarningSkinID") Is Nothing Then Return "WarningLabel"
                Return CType(ViewState("WarningSkinID"), String)
            End Get
            Set(ByVal value As String)
                ViewState("WarningSkinID") = value
            End Set
        End Property

        ''' <summary>
        ''' ErrorSkinID also marks the message type, because AddMessage routes a label by comparing
        ''' its SkinID with this value first. If ErrorSkinID and WarningSkinID are set equal,
        ''' warnings are routed as errors.
        ''' </summary>
        <DefaultValue(GetType(String), "ErrorLabel")>
        Public Property ErrorSkinID As String
            Get
                If ViewState("ErrorSkinID") Is Nothing Then Return "ErrorLabel"
                Return CType(ViewState("ErrorSkinID"), String)
            End Get
            Set(ByVal value As String)
                ViewState("ErrorSkinID") = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the skin IDs, this getter writes its default False into view state on the first
        ''' read.
        ''' </summary>
        Public Property UseToolTip As Boolean
            Get
                If ViewState("MessageUseToolTip") Is Nothing Then
                    ViewState("MessageUseToolTip") = False
                End If
                Return CBool(ViewState("MessageUseToolTip"))
            End Get
            Set(ByVal value As Boolean)
                ViewState("MessageUseToolTip") = value
            End Set
        End Property

        Public Property ToolTipRelativeTo As ToolTipRelativeDisplay
            Get
                If ViewState("MessageToolTipRelativeTo") Is Nothing Then ViewState("MessageToolTipRelativeTo") = ToolTipRelativeDisplay.Element
                Return CType(ViewState("MessageToolTipRelativeTo"), ToolTipRelativeDisplay)
            End Get
            Set(ByVal value As ToolTipRelativeDisplay)
                ViewState("MessageToolTipRelativeTo") = value
            End Set
        End Property

        ''' <summary>
        ''' Empty by default. AddMessage copies it into the tooltip's TargetControlID unless the
        ''' add-to-cart case applies.
        ''' </summary>
        Public Property ToolTipTargetControlId As String
            Get
                If ViewState("MessageToolTipTargetID") Is Nothing Then
                    ViewState("MessageToolTipTargetID") = String.Empty
                End If
                Return CStr(ViewState("MessageToolTipTargetID"))
            End Get
            Set(ByVal value As String)
                ViewState("MessageToolTipTargetID") = value
            End Set
        End Property

        ''' <summary>
        ''' Copied to the tooltip's IsClientID, which says whether ToolTipTargetControlId is a
        ''' client-side ID.
        ''' </summary>
        Public Property TooltipTargetIsClientId As Boolean
            Get
                If ViewState("MessageTooltipTargetIsClientID") Is Nothing Then ViewState("MessageTooltipTargetIsClientID") = False
                Return CBool(ViewState("MessageTooltipTargetIsClientID"))
            End Get
            Set(ByVal value As Boolean)
                ViewState("MessageTooltipTargetIsClientID") = value
            End Set
        End Property

        Public Property ToolTipPosition As ToolTipPosition
            Get
                If ViewState("MessageToolTipPosition") Is Nothing Then ViewState("MessageToolTipPosition") = ToolTipPosition.Center   ' default
                Return CType(ViewState("MessageToolTipPosition"), ToolTipPosition)
            End Get
            Set(ByVal value As ToolTipPosition)
                ViewState("MessageToolTipPosition") = value
            End Set
        End Property

        ''' <summary>
        ''' HTML-encodes the text by default.
        ''' </summary>
        Public Sub ShowMessage(message As [String])
            ShowMessage(message, True)
        End Sub

        Public Sub ShowMessage(message As [String], htmlEncode As Boolean)
            ' Only Nothing is rejected, so an empty string still produces a label or alert.
            If IsNothing(message) Then _
                Throw New ArgumentNullException(NameOf(message))

            ' On MVC-themed pages the text is optionally HTML-encoded and then escaped for a
            ' single-quoted JavaScript string. No label is added, so MessageCount does not change.
            If Theme.SelectedThemeIsMVC Then
                Dim radAlertScript As String = $"radalert('{Utility.EscapeJavaScriptString(If(htmlEncode, HttpUtility.HtmlEncode(message), message))}', 500, null, null);"
                ' During an Ajax postback the script goes into the RadAjaxManager response
                ' scripts. Otherwise it is registered as a startup script keyed by this control's
                ' UniqueID, so a second registration under the same key in one request is not
                ' added again.
                If Utility.IsAjaxPostBack Then
                    CType(RadAjaxManager.GetCurrent(Page), RadAjaxControl).ResponseScripts.Add(radAlertScript)
                Else
                    Page.ClientScript.RegisterStartupScript(Page.GetType(), "messageBox" & UniqueID, radAlertScript, True)
                End If
            Else
                ' EnableViewState False means the label is not restored on the next postback, so a
                ' message appears only in the request that added it.
                Dim msg = New Label() With {
                    .Visible = True,
                    .HtmlEncode = htmlEncode,
                    .Text = message,
                    .SkinID = MessageSkinID,
                    .EnableViewState = False
                }
                AddMessage(msg)
            End If
        End Sub


        Public ReadOnly Property MessageCount As Integer
            Get
                Return _messageCount
            End Get
        End Property

        Public Sub ShowErrorMessage(message As [String], exception As [Exception])
            ShowErrorMessage(message, exception, True)
        End Sub

        Public Sub ShowErrorMessage(message As [String], exception As [Exception], htmlEncode As Boolean)
            ' Stricter than ShowMessage: an empty string is rejected here as well as Nothing.
            If String.IsNullOrEmpty(message) Then _
                Throw New ArgumentNullException(NameOf(message))

            ' Outside debug, the text is cut at the first colon and every "SolneZa." is removed.
            ' For example, "SolneZa.Data.NotFound: id 7" becomes "Data.NotFound". Text with no
            ' colon is left whole.
            If message.IndexOf(":") <> -1 And Not SolneZa.SDK.Utility.IsDebugEnabled() Then
                message = message.Substring(0, message.IndexOf(":"))
                If message.StartsWith("SolneZa.") Then message = message.Replace("SolneZa.", String.Empty)
            End If

            ' A ThreadAbortException adds no label and is not logged. A Nothing exception still
            ' shows the message text.
            If exception Is Nothing OrElse Not TypeOf exception Is System.Threading.ThreadAbortException Then
                Dim msg = New Label() With {
                    .Visible = True,
                    .HtmlEncode = htmlEncode,
                    .Text = message,
                    .SkinID = ErrorSkinID,
                    .EnableViewState = False
                }
                AddMessage(msg)
            End If

            If exception IsNot Nothing Then
                If SolneZa.SDK.Utility.IsDebugEnabled() Then

                    ' In debug mode the full exception text, including its stack trace, is added
                    ' as a separate warning after the error label. MessageCount then rises by two.
                    ShowWarningMessage(exception.ToString)
                End If
                If Not TypeOf exception Is System.Threading.ThreadAbortException Then LogManager.WriteError(exception)
            End If
        End Sub

        ''' <summary>
        ''' Chooses the text to show: the exception's own message, or else the inner exception's
        ''' message paired with the inner exception, or else the type name. For example, an
        ''' exception with an empty message wrapping an inner "Timeout" shows "Timeout" and logs
        ''' only the inner exception.
        ''' </summary>
        Public Sub ShowErrorMessage(exception As [Exception])

            If exception Is Nothing Then _
                Throw New ArgumentNullException(NameOf(exception))

            If String.IsNullOrEmpty(exception.Message) Then
                If exception.InnerException Is Nothing Then
                    ' The type's full name, such as "System.InvalidOperationException", has no
                    ' colon, so it survives the trimming outside debug mode.
                    ShowErrorMessage(exception.[GetType]().ToString(), exception)
                ElseIf Not String.IsNullOrEmpty(exception.InnerException.Message) Then
                    ShowErrorMessage(exception.InnerException.Message, exception.InnerException)
                Else
                    ShowErrorMessage(exception.[GetType]().ToString(), exception)
                End If
            Else
                ShowErrorMessage(exception.Message, exception)
            End If
        End Sub

        ''' <summary>
        ''' Accepts an empty string, like ShowMessage.
        ''' </summary>
        Public Sub ShowWarningMessage(message As [String], htmlEncode As Boolean)
            If IsNothing(message) Then
                Throw New ArgumentNullException(NameOf(message))
            End If

            Dim msg = New Label() With {
                .Visible = True,
                .HtmlEncode = htmlEncode,
                .Text = message,
                .SkinID = WarningSkinID,
                .EnableViewState = False
            }
            AddMessage(msg)
        End Sub

        Public Sub ShowWarningMessage(message As [String])
            ShowWarningMessage(message, True)
        End Sub

        Private Sub AddMessage(msg As Label)
            Dim messageContainer As WebControl
            ' Routing: error and warning labels go to the hidden panels, other labels go to the
            ' page's default tooltip, and without tooltip mode every label goes into this panel.
            If UseToolTip And msg.SkinID = ErrorSkinID Then
                messageContainer = errorText
            ElseIf UseToolTip And msg.SkinID = WarningSkinID Then
                messageContainer = warningText
            ElseIf UseToolTip Then
                messageContainer = Utility.Page.DefaultMessageToolTip
            Else
                messageContainer = Me
            End If

            ' A <br /> separates consecutive messages in the same container, so the first message
            ' gets none.
            If messageContainer.Controls.Count > 0 Then messageContainer.Controls.Add(New LiteralControl("<br />"))
            messageContainer.Controls.Add(msg)
            _messageCount += 1
            ' The tooltip is configured and shown only on the first message. Later messages are
            ' only appended to their containers.
            If UseToolTip And _messageCount = 1 Then
                Dim tooltip As RadToolTip = Utility.Page.DefaultMessageToolTip
                ' On the first load of a page whose parent holds a btnAddToCart control, the
                ' tooltip is anchored to that button at the bottom right. The configured target,
                ' position and relative-display properties are then ignored.
                If Page.IsPostBack = False And Not Parent.FindControl("btnAddToCart") Is Nothing Then
                    'Being use for Cart Page add to cart button
                    tooltip.IsClientID = False
                    tooltip.TargetControlID = "btnAddToCart"
                    tooltip.Position = (ToolTipPosition.BottomRight)
                Else
                    tooltip.RelativeTo = ToolTipRelativeTo
                    tooltip.TargetControlID = ToolTipTargetControlId
                    tooltip.IsClientID = TooltipTargetIsClientId
                    tooltip.Position = ToolTipPosition
                End If
                tooltip.Show()
                tooltip = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Runs at PreRender, so messages added during Load and control events are included. Only
        ''' non-empty panels are sent, errors before warnings, each under its own skin ID.
        ''' </summary>
        Private Sub ErrorText_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            If errorText.Controls.Count > 0 Then
                Me.LongTextPreRender(ConverttoHTML(errorText), ErrorSkinID)
            End If
            If warningText.Controls.Count > 0 Then
                Me.LongTextPreRender(ConverttoHTML(warningText), WarningSkinID)
            End If
        End Sub

        Private Sub LongTextPreRender(value As String, warningErrorType As String)
            ' A page-level value stored under "responseScriptView". Nothing becomes an empty
            ' string, and it is passed as the client function's first argument.
            Dim pageResponseVar As String = CType(Utility.PageLoadVariables("responseScriptView"), String)
            If pageResponseVar Is Nothing Then pageResponseVar = String.Empty

            ' The page value and the rendered HTML are escaped for single-quoted strings. The skin
            ' ID is inserted as it stands and tells the client function which message type it is.
            Dim longToolTipScript As String = String.Format("CreateDfaultLongerToolTip('{0}','{1}', '{2}', undefined);", Utility.EscapeJavaScriptString(pageResponseVar), Utility.EscapeJavaScriptString(value), warningErrorType)
            If Utility.IsAjaxPostBack Then
                CType(RadAjaxManager.GetCurrent(Page), RadAjaxControl).ResponseScripts.Add(longToolTipScript)
            Else
                Page.ClientScript.RegisterStartupScript(Page.GetType(), "longToolTip" & UniqueID, longToolTipScript, True)
            End If
        End Sub

        ''' <summary>
        ''' Renders the control and its children to a string without placing them in the page
        ''' output.
        ''' </summary>
        Private Function ConverttoHTML(ctrl As Control) As String
            Dim html As New StringBuilder()
            Dim sb As New StringWriter(html)
            Dim tw As New HtmlTextWriter(sb)
            ctrl.RenderControl(tw)
            Return html.ToString()
        End Function
    End Class
End Namespace
