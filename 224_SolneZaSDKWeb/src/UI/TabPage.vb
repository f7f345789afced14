' Renders a panel inside a bordered table layout whose edges are switched by five ViewState-backed
' Boolean properties, each defaulting to True when unset. RenderBeginTag opens an outer div, a
' table, the first row and a content cell with an inner div; RenderEndTag must close exactly those
' in reverse, then adds a right border cell and an optional bottom border row. The spacing flags
' choose between two CSS class variants for the left and right edges. On an Ajax postback, Load
' may queue a client script that sizes tab pages to fit a parent Telerik multi-page whose height
' is not set.
Imports System.ComponentModel
Imports System.Web.UI

Namespace UI
    
    Public Class TabPage
        Inherits Panel
        
        <DefaultValue(GetType(Boolean), "True")> _
        Public Property EnableBottomBorder() As Boolean  'Set To false if you have a table that you do not want to have the border
            Get
                ' An unset entry reads as True, matching the DefaultValue attribute, so borders
                ' show unless explicitly turned off.
                If (Me.ViewState("EnableBottomBorder") Is Nothing) Then
                    Return True
                Else
                    Return CBool(Me.ViewState("EnableBottomBorder"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("EnableBottomBorder") = value
            End Set
        End Property
        
        <DefaultValue(GetType(Boolean), "True")> _
        Public Property EnableLeftBorder() As Boolean  'Set to false if you have a table that you dont want to have the border
            Get
                If (Me.ViewState("EnableLeftBorder") Is Nothing) Then
                    Return True
                Else
                    Return CBool(Me.ViewState("EnableLeftBorder"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("EnableLeftBorder") = value
            End Set
        End Property
        
        <DefaultValue(GetType(Boolean), "True")> _
        Public Property EnableRightBorder() As Boolean
            Get
                If (Me.ViewState("EnableRightBorder") Is Nothing) Then
                    Return True
                Else
                    Return CBool(Me.ViewState("EnableRightBorder"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("EnableRightBorder") = value
            End Set
        End Property
        
        <DefaultValue(GetType(Boolean), "True")> _
        Public Property EnableRightSpacing() As Boolean
            Get
                If (Me.ViewState("EnableRightSpacing") Is Nothing) Then
                    Return True
                Else
                    Return CBool(Me.ViewState("EnableRightSpacing"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("EnableRightSpacing") = value
            End Set
        End Property
        
        <DefaultValue(GetType(Boolean), "True")> _
        Public Property EnableLeftSpacing() As Boolean
            Get
                If (Me.ViewState("EnableLeftSpacing") Is Nothing) Then
                    Return True
                Else
                    Return CBool(Me.ViewState("EnableLeftSpacing"))
                End If
            End Get
            Set(ByVal value As Boolean)
                Me.ViewState("EnableLeftSpacing") = value
            End Set
        End Property
        
        Public Overrides Sub RenderBeginTag(ByVal writer As System.Web.UI.HtmlTextWriter)
            ' An unset Height gives an empty string and adds no height rule; a height of 200px
            ' becomes "height:200px" appended after the fixed width.
            Dim heightStyle As String = Me.Height.ToString()
            Dim classStyle As String = Me.CssClass
            If heightStyle Is Nothing Then heightStyle = String.Empty
            If classStyle Is Nothing Then classStyle = String.Empty
            If Not heightStyle = String.Empty Then heightStyle = String.Format("height:{0}", heightStyle) ' mimic CSS style behaviour
            
            ' The outer div gets ClientID plus "_TABPAGE" as its id and keeps any CssClass next to
            ' "tab_page".
            writer.Write((("<div id=""{0}_TABPAGE"" " & "class=""tab_page {1}"" style=""width: 100%;{2}"">")), Me.ClientID, classStyle, heightStyle)
            writer.Write("<table cellpadding=""0"" cellspacing=""0"">")
            ' To show the left border of the content area.
            If Me.EnableLeftBorder Then
                ' The spacing flag picks the "_d" class variant; it matters only while the left
                ' border is on.
                If Me.EnableLeftSpacing Then
                    writer.Write("<tr class=""odd tab_page_left_d"">" & vbCrLf)
                Else
                    writer.Write("<tr class=""odd tab_page_left"">" & vbCrLf)
                End If
            Else
                ' Without a left border the row still opens, so RenderEndTag's closing tags stay
                ' balanced.
                writer.Write("<tr>")
            End If
            writer.Write("<td>")
            writer.Write("<div class=""tab_page_content_full"">" & vbCrLf)
        End Sub
        
        Public Overrides Sub RenderEndTag(ByVal writer As System.Web.UI.HtmlTextWriter)
            ' Closes the inner content div and cell opened at the end of RenderBeginTag.
            writer.Write("</div></td>")
            ' To show the right border of the content area.
            If Me.EnableRightBorder Then
                If Me.EnableRightSpacing Then
                    writer.Write("<td class=""odd tab_page_right_d"">")
                Else
                    writer.Write("<td class=""odd tab_page_right"">")
                End If
            Else
                ' Without a right border an empty cell is still written, so the row always has the
                ' content cell and this one.
                writer.Write("<td>")
            End If
            writer.Write("</td>")
            writer.Write("</tr>" & vbCrLf)
            ' To show the bottem border of the content area.
            If Me.EnableBottomBorder Then
                writer.Write("<tr>")
                writer.Write("<td class=""odd tab_page_botom_left""></td>")
                writer.Write("<td class=""odd tab_page_botom""></td>")
                writer.Write("<td class=""odd tab_page_botom_right""></td>")
                writer.Write("</tr>")
            End If
            writer.Write("</table></div>")
        End Sub
        
        Private Sub TabPage_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' Acts only on an Ajax postback with the theme option on, and only when the
            ' grandparent's type is exactly RadMultiPage.
            If Utility.IsAjaxPostBack AndAlso Theme.ResizeAllTabPages() AndAlso Me.Parent IsNot Nothing AndAlso Me.Parent.Parent IsNot Nothing AndAlso Me.Parent.Parent.[GetType]() Is GetType(Telerik.Web.UI.RadMultiPage) Then
                Dim multiPage As Telerik.Web.UI.RadMultiPage = Me.Parent.Parent
                Dim scriptFix As String
                ' The script is added only when the multi-page has no explicit height; it then
                ' sets each tab page to the multi-page's outer height minus 3px, 10ms after ready
                ' and again 10ms after each tab click.
                If multiPage.Height.ToString().Equals(String.Empty) Then
                    scriptFix = "window.p_tpId = '" & multiPage.ClientID & "';jQuery(document).ready(function () { function t() { p_Mh = $('#' + p_tpId).outerHeight(); $('.multiPageTCA div.tab_page').css('height', p_Mh - 3 + 'px'); if ($.browser.msie && $.browser.version <= 7) { $('.multiPageTCA.rmcc .tab_page').css('height', '100%'); } } setTimeout(t, 10); $('#' + p_tpId + ' ul li.rtsLI').click(f=function() { setTimeout(t, 10); }); });"
                    Utility.GetCurrentAjaxControl().ResponseScripts.Add(scriptFix)
                End If
            End If
        End Sub
    End Class
    
End Namespace
