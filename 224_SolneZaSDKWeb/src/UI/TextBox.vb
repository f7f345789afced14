Imports System.ComponentModel
Imports System.Web.UI

Namespace UI
    
    ''' <summary>
    ''' Text box that masks saved passwords, sets focus across AJAX postbacks, and wraps itself in a
    ''' span on MVC themes.
    ''' </summary>
    Public Class TextBox
        Inherits System.Web.UI.WebControls.TextBox
        
        Private Sub TextBox_Load(sender As Object, e As System.EventArgs) Handles Me.Load
            If Session.IsAuthenticated() And Me.TextMode = System.Web.UI.WebControls.TextBoxMode.Password Then
                ' Hide the value by default so we can detect if the user has changed it.
                Me.Attributes.Add("value", "xxxxxxxxxx")
            End If
        End Sub
        
        Public Overrides Sub Focus()
            If Not Me.Enabled Then Return
            
            If Utility.IsAjaxPostBack() Then
                ' Multi-line boxes also move the cursor to the start, which needs
                ' setCursorPosition defined on the client page.
                Utility.AddClientScript(("document.getElementById('" & Me.ClientID & "').focus()"), True, True, True, True)
                If Me.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine Then
                    Utility.AddClientScript(("setCursorPosition(document.getElementById('" & Me.ClientID & "'),0)"), True, True, True, True)
                End If
            Else
                MyBase.Focus()
            End If
        End Sub
        
        ''' <summary>
        ''' Read only in PreRender, and acted on only on the first, non-postback request.
        ''' </summary>
        <DefaultValue(GetType(Boolean), "False")> _
        Public Property DefaultFocus() As Boolean
            Get
                If (Me.ViewState("DefaultFocus") Is Nothing) Then
                    Return False
                Else
                    Return CBool(Me.ViewState("DefaultFocus"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("DefaultFocus") = value
            End Set
        End Property
        
        <DefaultValue(GetType(String), "")> _
        Public Property WrapperCssClass() As String
            Get
                If (Me.ViewState("WrapperCssClass") Is Nothing) Then
                    Return String.Empty
                Else
                    Return CStr(Me.ViewState("WrapperCssClass"))
                End If
            End Get
            Set(ByVal value As String)
                Me.ViewState("WrapperCssClass") = value
            End Set
        End Property
        
        Public Sub ShowSavedPasswordText()
            Me.Attributes("value") = "xxxxxxxxxx"
        End Sub
        
        ''' <summary>
        ''' Must match the mask written in Load and ShowSavedPasswordText, so a real password of ten
        ''' x's is read as unchanged.
        ''' </summary>
        Public Function IsSavedPassword() As Boolean
            Return Me.Text.Equals("xxxxxxxxxx")
        End Function
        
        Private Sub TextBox_PreRender(ByVal sender As Object, ByVal e As EventArgs) Handles Me.PreRender
            ' Default focus applies only on the first request, to an enabled, editable, visible
            ' box.
            If Me.Enabled And Not Me.ReadOnly And Me.Visible And Me.DefaultFocus And Not Me.Page.IsPostBack Then
                Focus()
            End If
            
            ' Multi line text box wrap lines and not overflow:auto (ie8beta1)
            If Me.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine Then
                Me.Attributes.Add("wrap", "off")
            End If
        End Sub
        
        Protected Overrides Sub Render(ByVal writer As System.Web.UI.HtmlTextWriter)
            ' MVC themes wrap the input in a span with id ClientID_wrapper; the save skins omit
            ' the global_input_wrapper class.
            Dim isMVC As Boolean = Theme.SelectedThemeIsMVC
            If isMVC Then
                If Me.SkinID = "Global_Textbox_Save_Cancel" Or Me.SkinID = "Global_Textbox_Save" Then
                    writer.Write(String.Format("<span id=""{0}_wrapper"" class=""{1}"">", Me.ClientID, Me.WrapperCssClass))
                Else
                    writer.Write(String.Format("<span id=""{0}_wrapper"" class=""global_input_wrapper {1}"">", Me.ClientID, Me.WrapperCssClass))
                End If
            End If

            ' System.Version compares each part as a number, so 2.10.10 takes this path and 2.9.x
            ' does not.
            If Me.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine AndAlso SolneZa.SDK.Utility.IsMonoEnvironment() AndAlso SolneZa.SDK.Utility.GetMonoVersion() >= New Version("2.10.9") Then
                ' Mono 2.10.9 made some changes in order to better comply with how .NET had implemented these controls. As a results of this,
                ' multiline textboxes appear to be smarter in regards to how they place their text when it overflows on the left hand side.
                ' What this code accomplishes, except from easing the rage in the user who tries to view his log or file with this bug, is
                ' effectively to guard against a problem where the text of the textbox is written out to the response twice, causing the textbox
                ' to contain both what was originally written out, and an invalid copy of the previous text, that is not correctly html encoded.
                ' If this issue isn't handled, users can simply input anything and have a validation error thrown to render the field unusable.
                ' linked issue: https://github.com/mono/mono/pull/733
                Using sw As New IO.StringWriter()
                    Dim htmlWriter As HtmlTextWriter = New HtmlTextWriter(sw)
                    MyBase.Render(htmlWriter)
                    sw.Flush()
                    writer.Write(sw.ToString())
                End Using
            Else
                MyBase.Render(writer)
            End If

            If isMVC Then
                writer.Write("</span>")
            End If
        End Sub

        ''' <summary>
        ''' ASP.NET does not render the value of a password box, so the typed text is copied back
        ''' into the attribute to survive the postback.
        ''' </summary>
        Private Sub TextBox_TextChanged(sender As Object, e As System.EventArgs) Handles Me.TextChanged
            If Me.Page.IsPostBack And Me.TextMode = System.Web.UI.WebControls.TextBoxMode.Password Then
                Me.Attributes("value") = Me.Text
            End If
        End Sub
    End Class
    
End Namespace
