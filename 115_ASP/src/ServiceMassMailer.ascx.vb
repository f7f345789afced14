' Builds the fixed control tree of a user control that shows two multi-select list boxes, one for
' servers and one for games, each beside a caption label in a table row. FrameworkInitialize runs
' the base setup and then __BuildControlTree, which appends the children in render order. The
' servers row is a server-side HtmlTableRow built through nested builder functions. The games row
' is literal HTML markup wrapped around its label and list box. Each builder stores its control in
' an inherited field so the base class can reach it, and reports the control to an optional
' tracing helper that is looked up once by reflection.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_servicemassmailer_ascx
    Inherits Web.GameHosting.ServiceMassMailer

    ''' <summary>
    ''' Shared across all instances. The constructor sets it on first construction, and nothing else
    ''' in this class reads it.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once when the type initializes. It stays Nothing when the helper type cannot be
    ''' loaded, which turns every trace call below into a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Anchors relative URLs and resources to the .ascx location rather than to the hosting
        ' page.
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceMassMailer.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context profile is some other profile type.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not wired by name, so the base class
    ''' must attach any handlers explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServers() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        ' The inherited field is assigned before configuration, so the base class always sees this
        ' same instance.
        LabelServers = label
        label.SkinID = "Label"
        ' SkinID must be set before ApplyStyleSheetSkin, because the skin lookup uses it.
        ' Properties set afterwards, such as Text, override skin values.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServers"
        ' With view state off, the text is not kept across postbacks, so runtime changes must be
        ' reapplied on every request.
        label.EnableViewState = False
        label.Text = "Servers:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 213, 125, False})
        Return label
    End Function

    Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
        ' throwOnError is False, so a missing assembly yields Nothing instead of an exception.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod returns Nothing when no public method has that name. That Nothing also
            ' disables tracing.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' Passing Nothing as the target only works if the helper method is static.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' The class is written as a raw attribute through IAttributeAccessor, so it renders
        ' exactly as given.
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.VAlign = "top"
        Dim label As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServers()
        Dim parser As IParserAccessor = cell
        ' Appends the label to the cell's Controls, in the order it will render.
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 178, 165, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 372, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxServers() As SolneZa.SDK.Web.UI.ListBox
        Dim listBox As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxServers = listBox
        ' No SkinID is set here, so only the default skin for the list box type applies.
        listBox.ApplyStyleSheetSkin(Me.Page)
        CType(listBox, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBox.ID = "ListBoxServers"
        ' With multiple selection, SelectedValue gives only the first selected item. Reading every
        ' choice means iterating Items.
        listBox.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        listBox.Rows = 8
        Me.__PageInspector_SetTraceData(New Object() {listBox, Nothing, 382, 166, False})
        Return listBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = __BuildControl__control5()
        Dim listBox As SolneZa.SDK.Web.UI.ListBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        listBox = __BuildControlListBoxServers()
        parser.AddParsedSubObject(listBox)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 349, 204, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As HtmlTableCellCollection)
        ' The call order fixes the column order: the caption cell first, then the value cell.
        Dim nameCell As HtmlTableCell = __BuildControl__control3()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control4()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServers() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServers = row
        row.ID = "TRServers"
        ' The cells are built directly into row.Cells, so the row is complete before it is
        ' returned.
        __BuildControl__control2(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 138, 422, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        ' The games row starts as plain markup, not a server control. Unlike TRServers, it has no
        ' ID and cannot be shown or hidden from code as a unit.
        Dim literal As New LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"" valign=""top"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 560, 47, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelGames() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelGames = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelGames"
        label.EnableViewState = False
        label.Text = "Games:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 607, 121, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 728, 44, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxGames() As SolneZa.SDK.Web.UI.ListBox
        Dim listBox As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxGames = listBox
        listBox.ApplyStyleSheetSkin(Me.Page)
        CType(listBox, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBox.ID = "ListBoxGames"
        listBox.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        listBox.Rows = 8
        Me.__PageInspector_SetTraceData(New Object() {listBox, Nothing, 772, 164, False})
        Return listBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        ' Closes the cell and row opened by the literals built in __BuildControl__control6 and
        ' __BuildControl__control7.
        Dim literal As New LiteralControl("</td>" & vbCrLf & "</tr>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 936, 12, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As interface_gamehosting_usercontrols_servicemassmailer_ascx)
        Dim serversRow As HtmlTableRow = __BuildControlTRServers()
        Dim rowStart As LiteralControl
        Dim gamesLabel As SolneZa.SDK.Web.UI.Label
        Dim cellStart As LiteralControl
        Dim gamesList As SolneZa.SDK.Web.UI.ListBox
        Dim rowEnd As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        ' The order of AddParsedSubObject calls is the render order. The literals must stay
        ' interleaved exactly like this, or the games row's tags render unbalanced.
        parser.AddParsedSubObject(serversRow)
        rowStart = __BuildControl__control6()
        parser.AddParsedSubObject(rowStart)
        gamesLabel = __BuildControlLabelGames()
        parser.AddParsedSubObject(gamesLabel)
        cellStart = __BuildControl__control7()
        parser.AddParsedSubObject(cellStart)
        gamesList = __BuildControlListBoxGames()
        parser.AddParsedSubObject(gamesList)
        rowEnd = __BuildControl__control8()
        parser.AddParsedSubObject(rowEnd)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first, before the children are added by __BuildControlTree.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
