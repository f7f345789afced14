Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_dynamicforms_formviewer_label_ascx
    Inherits Global.Web.Base.Label1

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/Label.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(MyBase.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(MyBase.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildSelectedLeadingLiteral() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildCheckBoxSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSelected = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildSelectedTrailingLiteral() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildTDSelected() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        TDSelected = cell
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(BuildSelectedLeadingLiteral())
        parser.AddParsedSubObject(BuildCheckBoxSelected())
        parser.AddParsedSubObject(BuildSelectedTrailingLiteral())
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildLabelTextBox() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTextBox = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTextBox"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildTDLabel() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        TDLabel = cell
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top")
        cell.ID = "TDLabel"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(BuildLabelTextBox())
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function BuildLabel1() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Label1 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "Label1"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub BuildControlTree(ByVal ctrl As interface_base_usercontrols_dynamicforms_formviewer_label_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(BuildTDSelected())
        parser.AddParsedSubObject(BuildTDLabel())
        parser.AddParsedSubObject(BuildLabel1())
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderControlTree))
    End Sub

    Private Sub RenderControlTree(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        If Me.CanDisplay Then
            writer.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            If Me.EnableSelection Then
                parameterContainer.Controls(0).RenderControl(writer)
                writer.Write(vbCrLf & "        ")
            End If
            parameterContainer.Controls(1).RenderControl(writer)
            writer.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
