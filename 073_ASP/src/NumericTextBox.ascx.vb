' Builds a user control that shows one numeric field as a table row, with an optional selection
' checkbox cell, a label cell and a cell holding the numeric text box. FrameworkInitialize calls
' __BuildControlTree, which creates the three child controls in a fixed order, stores each in a
' field of the base class and applies its skin. The custom render delegates then write the
' surrounding row markup. They pick children by position, so they rely on that build order and on
' the CanDisplay and EnableSelection flags checked at render time.
Imports SolneZa.SDK.Misc
Imports System.Web
Imports System.Web.Caching
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_dynamicforms_formviewer_numerictextbox_ascx
    Inherits Global.Web.Base.NumericTextBox1

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Records the control's application-relative path; the leading ~ roots it at the web
        ' application.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/NumericTextBox.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the current profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' With auto events off, handlers such as Page_Load are not wired up by their names.
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The field is set before styling so the base class can reach the checkbox through
        ' CheckBoxSelected.
        Me.CheckBoxSelected = checkBox
        checkBox.SkinID = "CheckBox"
        ' Must follow the SkinID assignment, because the skin applied from the page theme is the
        ' one matching that ID.
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTDSelected() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Me.TDSelected = cell
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim parser As IParserAccessor = cell
        ' The children go in as whitespace, checkbox, whitespace, so the checkbox is child 1 of
        ' this cell.
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxSelected())
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelNumericTextBox() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelNumericTextBox = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelNumericTextBox"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTDLabel() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Me.TDLabel = cell
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ID = "TDLabel"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControlLabelNumericTextBox())
        ' From here on, __RenderTDLabel writes this cell's contents instead of the default child
        ' rendering.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderTDLabel))
        Return cell
    End Function

    Private Sub __RenderTDLabel(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "            <label for=""")
        ' NumericTextBoxItem is assigned during the tree build, before any rendering, so its
        ' ClientID is available here and ties the label to the input.
        __w.Write(Me.NumericTextBoxItem.ClientID)
        __w.Write(""">")
        ' Child 0 is the only child added to this cell, the label built by
        ' __BuildControlLabelNumericTextBox.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("</label>" & vbCrLf & "        ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxItem() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxItem = textBox
        textBox.SkinID = "NumericTextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxItem"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_numerictextbox_ascx)
        Dim parser As IParserAccessor = __ctrl
        ' This add order fixes the indices used in __Render__control1: 0 is the selection cell, 1
        ' the label cell and 2 the text box.
        parser.AddParsedSubObject(Me.__BuildControlTDSelected())
        parser.AddParsedSubObject(Me.__BuildControlTDLabel())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxItem())
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' When CanDisplay is false the control writes nothing at all, not even an empty row.
        If Me.CanDisplay Then
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            ' Without selection the row has two cells instead of three; child 0 stays in the tree
            ' but is not rendered.
            If Me.EnableSelection Then
                parameterContainer.Controls(0).RenderControl(__w)
                __w.Write(vbCrLf & "        ")
            End If
            parameterContainer.Controls(1).RenderControl(__w)
            ' The value cell is plain markup, so only the text box itself is a server control
            ' here.
            __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The tree is built right after base initialization, so child controls and fields exist
        ' before later lifecycle stages use them.
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
