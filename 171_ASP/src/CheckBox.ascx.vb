' Builds a checkbox field row for a dynamic form viewer as a user control: a selection cell
' holding its own checkbox, a label cell whose label targets the value checkbox, and the value
' checkbox itself. FrameworkInitialize triggers __BuildControlTree, which adds those three
' children in a fixed order and installs __Render__control1 as the control's renderer. The
' renderer reaches the children by position (0, 1, 2), so the build order and the render indexes
' must change together. Each child is also stored in a member field as it is created.
Option Strict Off
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports SolneZa.SDK.Web.DynamicForms

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_dynamicforms_formviewer_checkbox_ascx
    Inherits Global.Web.Base.CheckBox1

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        ' The app-relative path is the control's location that relative URLs resolve against.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/CheckBox.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers such as Page_Load by method name.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSelected = box
        ' SkinID has to be assigned before ApplyStyleSheetSkin, which applies the page theme's
        ' "CheckBox" skin to this box.
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBoxSelected"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTDSelected() As HtmlTableCell
        ' The cell holds three children in order: whitespace, the selection checkbox, then
        ' whitespace.
        Dim cell As New HtmlTableCell("td")
        TDSelected = cell
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlCheckBoxSelected())
        parser.AddParsedSubObject(__BuildControl__control3())
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCheckBox() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCheckBox = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCheckBox"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTDLabel() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        TDLabel = cell
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ID = "TDLabel"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControlLabelCheckBox())
        ' The delegate takes over the cell's inner rendering, so the label is wrapped in a label
        ' tag instead of rendering alone.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderTDLabel))
        Return cell
    End Function

    ''' <summary>
    ''' CheckBox1.ClientID is read at render time, after __BuildControlTree has created CheckBox1
    ''' and the box has its final naming container. Controls(0) is the LabelCheckBox added in
    ''' __BuildControlTDLabel.
    ''' </summary>
    Private Sub __RenderTDLabel(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "            <label for=""")
        __w.Write(CheckBox1.ClientID)
        __w.Write(""">")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("</label>" & vbCrLf & "        ")
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBox1() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBox1 = box
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBox1"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_checkbox_ascx)
        Dim parser As IParserAccessor = __ctrl
        ' Child positions are 0 for the selection cell, 1 for the label cell and 2 for the value
        ' checkbox, which __Render__control1 relies on.
        parser.AddParsedSubObject(__BuildControlTDSelected())
        parser.AddParsedSubObject(__BuildControlTDLabel())
        parser.AddParsedSubObject(__BuildControlCheckBox1())
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' When CanDisplay is False, nothing is written, not even the row. When EnableSelection is
        ' False, the row has two cells: the label cell, then a FieldValue cell around CheckBox1.
        If Me.CanDisplay Then
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            If Me.EnableSelection Then
                parameterContainer.Controls(0).RenderControl(__w)
                __w.Write(vbCrLf & "        ")
            End If
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base class initializes first; the child tree and the render delegate must be in
        ' place before any rendering.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
