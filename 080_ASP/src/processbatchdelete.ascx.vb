' Builds the control tree of a user control that renders three table rows, labelled "Server:",
' "Game:" and "Services:", each pairing a label cell with an input cell. FrameworkInitialize calls
' the base first, then BuildControlTree, which adds literal markup and controls as child controls
' in render order. Each control builder stores its new control in a field of the base class, so
' base class code can reach LabelServers, Servers1, DropDownListGame and the rest. The literals
' only open and close tr and td elements, so the fragment relies on its host markup to supply the
' enclosing table.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_processbatchdelete_ascx
        Inherits Global.Web.GameHosting.ProcessBatchDelete

        Private Shared initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Records where the control's markup lives, so app-relative paths inside the control
            ' are resolved against that location.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ProcessBatchDelete.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' DirectCast throws InvalidCastException if the configured profile is not a
        ''' DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' With auto events off, ASP.NET does not wire up handlers such as Page_Load by method
        ''' name, so any lifecycle handling must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' DirectCast throws if the running application object is not the global_asax type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral2() As LiteralControl
            ' Opens the first row and its name cell; BuildControlLiteral3 closes that cell and
            ' opens the value cell.
            Dim literal As New LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabelServers() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServers = label
            ' SkinID is set before ApplyStyleSheetSkin so the named stylesheet-theme skin is
            ' applied; ID and Text, assigned afterwards, override anything the skin sets.
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelServers"
            label.Text = "Server:"
            ' The label text is assigned on every request, so there is nothing to keep in view
            ' state.
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral3() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
            Dim servers As New interface_base_usercontrols_objectselection_servers_ascx()
            Me.Servers1 = servers
            ' Initializing against the page first lets the nested user control build its own
            ' children before its properties are set.
            servers.InitializeAsUserControl(Me.Page)
            servers.ID = "Servers1"
            servers.AutoDataBind = False
            ' A change of server selection posts the form back at once.
            servers.AutoPostBack = True
            Return servers
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral4() As LiteralControl
            ' Closes the server row and opens the game row's name cell.
            Dim literal As New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabelGame() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGame = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGame"
            label.Text = "Game:"
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral5() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlDropDownListGame() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListGame = dropDown
            dropDown.SkinID = "DropDownList"
            dropDown.ApplyStyleSheetSkin(Me.Page)
            dropDown.ID = "DropDownListGame"
            ' Choosing a game posts back immediately, the same as the server selector.
            dropDown.AutoPostBack = True
            ' When data-bound, each item shows the source object's NameWithOperatingSystem and
            ' posts its GameId as the value.
            dropDown.DataTextField = "NameWithOperatingSystem"
            dropDown.DataValueField = "GameId"
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral6() As LiteralControl
            ' The extra "Top" class on the services name cell sets it apart from the other two
            ' rows, whose value cell holds a taller eight-row list.
            Dim literal As New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName Top"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabelServices() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServices = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelServices"
            label.Text = "Services:"
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral7() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlListBoxServices() As Global.SolneZa.SDK.Web.UI.ListBox
            Dim listBox As New Global.SolneZa.SDK.Web.UI.ListBox()
            Me.ListBoxServices = listBox
            listBox.SkinID = "ListBox"
            listBox.ApplyStyleSheetSkin(Me.Page)
            ' The style goes through IAttributeAccessor so it is written as a raw attribute,
            ' keeping the list at least 300 pixels wide.
            DirectCast(listBox, IAttributeAccessor).SetAttribute("style", "min-width:300px")
            listBox.ID = "ListBoxServices"
            ' Several services can be selected at once, with eight rows visible before scrolling.
            listBox.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
            listBox.Rows = 8
            Return listBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLiteral8() As LiteralControl
            ' Closes the last row without opening another, which leaves the fragment balanced.
            Dim literal As New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_processbatchdelete_ascx)
            ' Children render in the order they are added, so reordering these calls would break
            ' the tr/td nesting the literals assume.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildControlLiteral2())
            parser.AddParsedSubObject(BuildControlLabelServers())
            parser.AddParsedSubObject(BuildControlLiteral3())
            parser.AddParsedSubObject(BuildControlServers1())
            parser.AddParsedSubObject(BuildControlLiteral4())
            parser.AddParsedSubObject(BuildControlLabelGame())
            parser.AddParsedSubObject(BuildControlLiteral5())
            parser.AddParsedSubObject(BuildControlDropDownListGame())
            parser.AddParsedSubObject(BuildControlLiteral6())
            parser.AddParsedSubObject(BuildControlLabelServices())
            parser.AddParsedSubObject(BuildControlLiteral7())
            parser.AddParsedSubObject(BuildControlListBoxServices())
            parser.AddParsedSubObject(BuildControlLiteral8())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs before the child controls are created and attached.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
