Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_workshopbrowser_ascx
    Inherits Global.WorkshopBrowser1

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/WorkshopBrowser.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 118, 163, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 341, 6, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 414, 190, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCollections() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCollections = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCollections"
        checkBox.AutoPostBack = True
        checkBox.Text = "Collections"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 604, 120, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 724, 94, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderCollections() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCollections = placeHolder
        placeHolder.ID = "PlaceHolderCollections"
        Dim opening As LiteralControl = Me.__BuildControl__control4()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxCollections())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 347, 496, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "    <div>" & vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 843, 167, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSortBy() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelSortBy = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSortBy"
        label.EnableViewState = False
        label.Text = "Sort by:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1010, 124, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1134, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelBatchActions() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelBatchActions = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelBatchActions"
        label.EnableViewState = False
        label.Text = "Batch Actions:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1156, 136, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </td>                    " & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1292, 106, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "trend"
        item.Text = "Most Popular"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "mostrecent"
        item.Text = "Most Recent"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "totaluniquesubscribers"
        item.Text = "Most Subscribed"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control10())
        __ctrl.Add(Me.__BuildControl__control11())
        __ctrl.Add(Me.__BuildControl__control12())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListSortBy() As SolneZa.SDK.Web.UI.DropDownList
        Dim list As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSortBy = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownListSortBy"
        list.DefaultFocus = True
        list.AutoPostBack = True
        Me.__BuildControl__control9(list.Items)
        Me.__PageInspector_SetTraceData(New Object() {list, Nothing, 1398, 481, False})
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1879, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDownloadButtonSpan() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        DownloadButtonSpan = span
        CType(span, IAttributeAccessor).SetAttribute("class", "DownloadButtonSpan")
        span.ID = "DownloadButtonSpan"
        Me.__PageInspector_SetTraceData(New Object() {span, Nothing, 1901, 79, False})
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonBatchUpdate() As SolneZa.SDK.Web.UI.Button
        Dim button As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
        ButtonBatchUpdate = button
        button.SkinID = "DownloadButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonBatchUpdate"
        button.Text = " Update All "
        button.ConfirmMessage = "This process will UPDATE all Workshop files that have an update available. Do you want to continue?"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 1980, 220, False})
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2200, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2290, 12, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderButtonSpacer() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderButtonSpacer = placeHolder
        placeHolder.ID = "PlaceHolderButtonSpacer"
        Dim spacer As LiteralControl = Me.__BuildControl__control15()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(spacer)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 2222, 105, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2327, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRefreshButtonSpan() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        RefreshButtonSpan = span
        CType(span, IAttributeAccessor).SetAttribute("class", "RefreshButtonSpan")
        span.ID = "RefreshButtonSpan"
        Me.__PageInspector_SetTraceData(New Object() {span, Nothing, 2349, 77, False})
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonBatchReinstall() As SolneZa.SDK.Web.UI.Button
        Dim button As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
        ButtonBatchReinstall = button
        button.SkinID = "RefreshButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonBatchReinstall"
        button.Text = " Reinstall All "
        button.ConfirmMessage = "This process will REINSTALL all Workshop files. Do you want to continue?"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2426, 198, False})
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2624, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2715, 12, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderButtonSpacer2() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderButtonSpacer2 = placeHolder
        placeHolder.ID = "PlaceHolderButtonSpacer2"
        Dim spacer As LiteralControl = Me.__BuildControl__control18()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(spacer)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 2646, 106, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2752, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDeleteButtonSpan() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        DeleteButtonSpan = span
        CType(span, IAttributeAccessor).SetAttribute("class", "DeleteButtonSpan")
        span.ID = "DeleteButtonSpan"
        Me.__PageInspector_SetTraceData(New Object() {span, Nothing, 2774, 75, False})
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonBatchUninstall() As SolneZa.SDK.Web.UI.Button
        Dim button As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
        ButtonBatchUninstall = button
        button.SkinID = "DeleteButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonBatchUninstall"
        button.Text = " Uninstall All "
        button.ConfirmMessage = "This process will UNINSTALL all Workshop files. Do you want to continue?"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 2849, 197, False})
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3046, 80, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3195, 185, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSortOverTimePeriod() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelSortOverTimePeriod = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSortOverTimePeriod"
        label.EnableViewState = False
        label.Text = "Over time period:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3380, 145, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3525, 98, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "Today"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "7"
        item.Text = "One Week"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "90"
        item.Text = "Three Months"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "180"
        item.Text = "Six Months"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "365"
        item.Text = "One Year"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "-1"
        item.Text = "All Time"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control24())
        __ctrl.Add(Me.__BuildControl__control25())
        __ctrl.Add(Me.__BuildControl__control26())
        __ctrl.Add(Me.__BuildControl__control27())
        __ctrl.Add(Me.__BuildControl__control28())
        __ctrl.Add(Me.__BuildControl__control29())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListSortTrendDays() As SolneZa.SDK.Web.UI.DropDownList
        Dim list As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSortTrendDays = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownListSortTrendDays"
        list.AutoPostBack = True
        Me.__BuildControl__control23(list.Items)
        Me.__PageInspector_SetTraceData(New Object() {list, Nothing, 3623, 700, False})
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4323, 94, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSortTrendDays() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderSortTrendDays = placeHolder
        placeHolder.ID = "PlaceHolderSortTrendDays"
        Dim opening As LiteralControl = Me.__BuildControl__control21()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControlLabelSortOverTimePeriod())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListSortTrendDays())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 3126, 1316, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "    <div>" & vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4442, 167, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelContentTypes() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelContentTypes = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelContentTypes"
        label.EnableViewState = False
        label.Text = "Content Type:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4609, 135, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </td>                    " & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4744, 106, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListContentType() As SolneZa.SDK.Web.UI.DropDownList
        Dim list As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListContentType = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownListContentType"
        list.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {list, Nothing, 4850, 159, False})
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div>" & vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5009, 240, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextboxSearch() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        TextboxSearch = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextboxSearch"
        textBox.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 5249, 112, False})
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5361, 74, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivFilters() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        DivFilters = div
        div.ID = "DivFilters"
        CType(div, IAttributeAccessor).SetAttribute("class", "WorkshopFilters")
        Dim opening As LiteralControl = Me.__BuildControl__control3()
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderCollections())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlLabelSortBy())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlLabelBatchActions())
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListSortBy())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlDownloadButtonSpan())
        parser.AddParsedSubObject(Me.__BuildControlButtonBatchUpdate())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderButtonSpacer())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControlRefreshButtonSpan())
        parser.AddParsedSubObject(Me.__BuildControlButtonBatchReinstall())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderButtonSpacer2())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlDeleteButtonSpan())
        parser.AddParsedSubObject(Me.__BuildControlButtonBatchUninstall())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderSortTrendDays())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlLabelContentTypes())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListContentType())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(Me.__BuildControlTextboxSearch())
        parser.AddParsedSubObject(Me.__BuildControl__control34())
        Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 281, 5160, False})
        Return div
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf & vbCrLf & "<div class=""WorkshopContainer"">" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5441, 198, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "        <div class=""WorkshopItem"">" & vbCrLf & "            <div class=""WorkshopPreviewContainer"">" & vbCrLf & "                <img class=""WorkshopPreview"" src=""")
        literal.SetStaticString(1, """ />" & vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control37
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5703, 198, False})
        Return literal
    End Function

    Public Sub __DataBind__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, System.Convert.ToString(DataBinder.Eval(container, "DataItem.PreviewImage"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelUpdate"
        label.Text = "Update"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control39
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 6169, 194, False})
        Return label
    End Function

    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        container = CType(label.BindingContainer, RepeaterItem)
        label.Visible = CBool(DataBinder.Eval(container, "DataItem.UpdateAvailable"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonUpdate"
        linkButton.CommandName = "Update"
        linkButton.AvailableInDemoMode = False
        linkButton.CssClass = "WorkshopUpdate"
        Dim updateLabel As SolneZa.SDK.Web.UI.Label = Me.__BuildControl__control39()
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(updateLabel)
        AddHandler linkButton.DataBinding, AddressOf Me.__DataBinding__control38
        RemoveHandler linkButton.Click, AddressOf Me.Install
        AddHandler linkButton.Click, AddressOf Me.Install
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 5923, 482, False})
        Return linkButton
    End Function

    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        container = CType(linkButton.BindingContainer, RepeaterItem)
        linkButton.CommandArgument = System.Convert.ToString(DataBinder.Eval(container, "DataItem.FileId"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "            <div class=""WorkshopActionContainer"">" & vbCrLf & "                <div>" & vbCrLf & "                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6405, 116, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelInstall"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control42
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 6973, 226, False})
        Return label
    End Function

    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        container = CType(label.BindingContainer, RepeaterItem)
        label.Text = System.Convert.ToString(IIf(CBool(DataBinder.Eval(container, "DataItem.Installed")), Message_Uninstall, Message_Install), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonInstall"
        linkButton.AvailableInDemoMode = False
        Dim installLabel As SolneZa.SDK.Web.UI.Label = Me.__BuildControl__control42()
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(installLabel)
        AddHandler linkButton.DataBinding, AddressOf Me.__DataBinding__control41
        RemoveHandler linkButton.Click, AddressOf Me.Install
        AddHandler linkButton.Click, AddressOf Me.Install
        RemoveHandler linkButton.Load, AddressOf Me.LinkButtonInstall_OnLoad
        AddHandler linkButton.Load, AddressOf Me.LinkButtonInstall_OnLoad
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 6521, 724, False})
        Return linkButton
    End Function

    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        container = CType(linkButton.BindingContainer, RepeaterItem)
        linkButton.CommandName = System.Convert.ToString(IIf(CBool(DataBinder.Eval(container, "DataItem.Installed")), "Uninstall", "Install"), System.Globalization.CultureInfo.CurrentCulture)
        linkButton.CommandArgument = System.Convert.ToString(DataBinder.Eval(container, "DataItem.FileId"), System.Globalization.CultureInfo.CurrentCulture)
        linkButton.CssClass = System.Convert.ToString(IIf(CBool(DataBinder.Eval(container, "DataItem.Installed")), "Installed", "NotInstalled"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div>" & vbCrLf & "                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7245, 69, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelDetails"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control45
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7479, 142, False})
        Return label
    End Function

    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        container = CType(label.BindingContainer, RepeaterItem)
        label.Text = System.Convert.ToString(Message_Details, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        hyperLink.TemplateControl = Me
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkDetails"
        hyperLink.Target = "_blank"
        Dim detailsLabel As SolneZa.SDK.Web.UI.Label = Me.__BuildControl__control45()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(detailsLabel)
        AddHandler hyperLink.DataBinding, AddressOf Me.__DataBinding__control44
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 7314, 352, False})
        Return hyperLink
    End Function

    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = CType(sender, SolneZa.SDK.Web.UI.HyperLink)
        container = CType(hyperLink.BindingContainer, RepeaterItem)
        hyperLink.NavigateUrl = System.Convert.ToString(DataBinder.Eval(container, "DataItem.Url"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            <div class=""WorkshopRating""><img src=""")
        literal.SetStaticString(1, """ /></div>" & vbCrLf & "            <div class=""WorkshopTitle"">")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control46
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7666, 153, False})
        Return literal
    End Function

    Public Sub __DataBind__control46(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, System.Convert.ToString(DataBinder.Eval(container, "DataItem.RatingImage"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelTitle"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control47
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7870, 166, False})
        Return label
    End Function

    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        container = CType(label.BindingContainer, RepeaterItem)
        label.Text = System.Convert.ToString(DataBinder.Eval(container, "DataItem.Title"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("</div>" & vbCrLf & "            ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8036, 20, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                <div class=""WorkshopAuthor"">")
        literal.SetStaticString(1, " </div>" & vbCrLf & "            ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control50
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8206, 125, False})
        Return literal
    End Function

    Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, System.Convert.ToString(String.Format(Message_By, DataBinder.Eval(container, "DataItem.Author")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As PlaceHolder
        Dim placeHolder As PlaceHolder = New PlaceHolder()
        placeHolder.TemplateControl = Me
        placeHolder.ID = "PlaceHolderAuthor"
        Dim authorLiteral As DataBoundLiteralControl = Me.__BuildControl__control50()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(authorLiteral)
        AddHandler placeHolder.DataBinding, AddressOf Me.__DataBinding__control49
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 8056, 314, False})
        Return placeHolder
    End Function

    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim placeHolder As PlaceHolder = CType(sender, PlaceHolder)
        container = CType(placeHolder.BindingContainer, RepeaterItem)
        placeHolder.Visible = Not String.IsNullOrEmpty(CStr(DataBinder.Eval(container, "DataItem.Author")))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8370, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As Control)
        Dim opening As DataBoundLiteralControl = Me.__BuildControl__control37()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        parser.AddParsedSubObject(Me.__BuildControl__control43())
        parser.AddParsedSubObject(Me.__BuildControl__control44())
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        parser.AddParsedSubObject(Me.__BuildControl__control47())
        parser.AddParsedSubObject(Me.__BuildControl__control48())
        parser.AddParsedSubObject(Me.__BuildControl__control49())
        parser.AddParsedSubObject(Me.__BuildControl__control51())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRepeater1() As Repeater
        Dim repeater As Repeater = New Repeater()
        Repeater1 = repeater
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control36))
        repeater.ID = "Repeater1"
        Me.__PageInspector_SetTraceData(New Object() {repeater, Nothing, 5639, 2785, False})
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8424, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "<div class=""WorkshopFooter"">" & vbCrLf & "    <div style=""float:left;"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8497, 71, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelTitle() As SolneZa.SDK.Web.UI.Label
        Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelTitle = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelTitle"
        label.Text = "Per Page:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 8568, 124, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("9")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8791, 1, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkPageSize9() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkPageSize9 = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkPageSize9"
        hyperLink.CssClass = "WorkshopPageSize"
        Dim sizeText As LiteralControl = Me.__BuildControl__control54()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(sizeText)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 8702, 113, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("18")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8915, 2, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkPageSize18() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkPageSize18 = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkPageSize18"
        hyperLink.CssClass = "WorkshopPageSize"
        Dim sizeText As LiteralControl = Me.__BuildControl__control55()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(sizeText)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 8825, 115, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("30")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9040, 2, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkPageSize30() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkPageSize30 = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkPageSize30"
        hyperLink.CssClass = "WorkshopPageSize"
        Dim sizeText As LiteralControl = Me.__BuildControl__control56()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(sizeText)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 8950, 115, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""float:right;"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9065, 54, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImageFirst() As SolneZa.SDK.Web.UI.Image
        Dim image As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        ImageFirst = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.ImageUrl = "~/App_Themes/Default/Controls/Rad/Grid/PagingFirst.gif"
        image.ID = "ImageFirst"
        image.CssClass = "WorkshopNavImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 9180, 145, False})
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkFirstPage() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkFirstPage = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkFirstPage"
        Dim navImage As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageFirst()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(navImage)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 9119, 229, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImagePrev() As SolneZa.SDK.Web.UI.Image
        Dim image As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        ImagePrev = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.ImageUrl = "~/App_Themes/Default/Controls/Rad/Grid/PagingPrev.gif"
        image.ID = "ImagePrev"
        image.CssClass = "WorkshopNavImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 9418, 143, False})
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkPrevPage() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkPrevPage = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkPrevPage"
        Dim navImage As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImagePrev()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(navImage)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 9358, 226, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderPageLinks() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderPageLinks = placeHolder
        placeHolder.ID = "PlaceHolderPageLinks"
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 9594, 102, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImageNext() As SolneZa.SDK.Web.UI.Image
        Dim image As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        ImageNext = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.ImageUrl = "~/App_Themes/Default/Controls/Rad/Grid/PagingNext.gif"
        image.ID = "ImageNext"
        image.CssClass = "WorkshopNavImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 9766, 143, False})
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkNextPage() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkNextPage = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkNextPage"
        Dim navImage As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageNext()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(navImage)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 9706, 226, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImageLast() As SolneZa.SDK.Web.UI.Image
        Dim image As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        ImageLast = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.ImageUrl = "~/App_Themes/Default/Controls/Rad/Grid/PagingLast.gif"
        image.ID = "ImageLast"
        image.CssClass = "WorkshopNavImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 10002, 143, False})
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkLastPage() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkLastPage = hyperLink
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkLastPage"
        Dim navImage As SolneZa.SDK.Web.UI.Image = Me.__BuildControlImageLast()
        Dim parser As IParserAccessor = hyperLink
        parser.AddParsedSubObject(navImage)
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 9942, 226, False})
        Return hyperLink
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""clear:both""></div>" & vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10168, 58, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderWorkshopFooter() As PlaceHolder
        Dim placeHolder As PlaceHolder = New PlaceHolder()
        PlaceHolderWorkshopFooter = placeHolder
        placeHolder.ID = "PlaceHolderWorkshopFooter"
        Dim opening As LiteralControl = Me.__BuildControl__control53()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControlLabelTitle())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkPageSize9())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkPageSize18())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkPageSize30())
        parser.AddParsedSubObject(Me.__BuildControl__control57())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkFirstPage())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkPrevPage())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderPageLinks())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkNextPage())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkLastPage())
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 8434, 1810, False})
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_workshopbrowser_ascx)
        Dim opening As LiteralControl = Me.__BuildControl__control2()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(opening)
        parser.AddParsedSubObject(Me.__BuildControlDivFilters())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControlRepeater1())
        parser.AddParsedSubObject(Me.__BuildControl__control52())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderWorkshopFooter())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
