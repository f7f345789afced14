Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    '''<summary>
    '''__BuildControl__control87 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control87() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13376, 46, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control88 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control88() As Global.SolneZa.SDK.Web.UI.HiddenField

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.HiddenField

        __ctrl = New Global.SolneZa.SDK.Web.UI.HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "HiddenFieldKeyPrefix"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control88)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13422, 149, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.HiddenField = CType(sender, Global.SolneZa.SDK.Web.UI.HiddenField)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(String.Format("{0}.", Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control89 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control89() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13571, 349, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control92 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control92() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td class=""FieldName"">")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14108, 122, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control93 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control93() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelItemName"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control93)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14230, 208, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Text = Global.System.Convert.ToString(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).Replace(".Enabled", String.Empty).Replace(".", " ") & ":", Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control94 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control94() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                                                <td class=""FieldValue"">" & vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14438, 132, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control95 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control95() As Global.SolneZa.SDK.Web.UI.HiddenField

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.HiddenField

        __ctrl = New Global.SolneZa.SDK.Web.UI.HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "HiddenFieldKey"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control95)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14570, 126, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.HiddenField = CType(sender, Global.SolneZa.SDK.Web.UI.HiddenField)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control96 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14696, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control97 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control97() As Global.Telerik.Web.UI.RadColorPicker

        Dim __ctrl As Global.Telerik.Web.UI.RadColorPicker

        __ctrl = New Global.Telerik.Web.UI.RadColorPicker
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ShowEmptyColor = True
        __ctrl.ID = "RadColorPickerItemValue"
        __ctrl.PaletteModes = Global.Telerik.Web.UI.PaletteModes.All
        __ctrl.ShowIcon = True
        __ctrl.EnableCustomColor = True
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control97)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14750, 523, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.Telerik.Web.UI.RadColorPicker = CType(sender, Global.Telerik.Web.UI.RadColorPicker)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Color") And Not Global.SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
        dataBindingExpressionBuilderTarget.SelectedColor = Global.System.Drawing.ColorTranslator.FromHtml(CStr(IIf(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Color"), CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Value")), "#000000")))

    End Sub

    '''<summary>
    '''__BuildControl__control98 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15273, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control99 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control99() As Global.SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxItemValue"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control99)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15327, 786, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.TextBox = CType(sender, Global.SolneZa.SDK.Web.UI.TextBox)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Text = Global.System.Convert.ToString(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Value")), Global.System.Globalization.CultureInfo.CurrentCulture)
        dataBindingExpressionBuilderTarget.Visible = Not (CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Color") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Logo") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Icon") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Image") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Horizontal.Alignment") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Display") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Enabled") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith("Page.Icons.Per.Row"))

    End Sub

    '''<summary>
    '''__BuildControl__control100 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16113, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control101 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control101() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxItemValue"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control101)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16167, 225, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.NumericTextBox = CType(sender, Global.SolneZa.SDK.Web.UI.NumericTextBox)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith("Page.Icons.Per.Row")

    End Sub

    '''<summary>
    '''__BuildControl__control102 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control102() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16392, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control103 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control103() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxValue"
        __ctrl.Text = "Enabled"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control103)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16446, 332, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.CheckBox = CType(sender, Global.SolneZa.SDK.Web.UI.CheckBox)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Enabled")
        dataBindingExpressionBuilderTarget.Checked = CBool(IIf(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Enabled"), Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Value"), False))

    End Sub

    '''<summary>
    '''__BuildControl__control104 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16778, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control107 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control107() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "Left"
        __ctrl.Value = "left"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control108 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control108() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "Right"
        __ctrl.Value = "right"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control109 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control109() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "Center"
        __ctrl.Value = "center"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control110 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control110() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "Justify"
        __ctrl.Value = "justify"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control106 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control106(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control107

        __ctrl.Add(listItem1)

        Dim listItem2 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control108

        __ctrl.Add(listItem2)

        Dim listItem3 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control109

        __ctrl.Add(listItem3)

        Dim listItem4 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control110

        __ctrl.Add(listItem4)

    End Sub

    '''<summary>
    '''__BuildControl__control105 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control105() As Global.SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListHorizontalAlign"
        
        Me.__BuildControl__control106(__ctrl.Items)

        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control105)
        RemoveHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.DropDownList_Databinding)
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.DropDownList_Databinding)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16832, 777, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.DropDownList = CType(sender, Global.SolneZa.SDK.Web.UI.DropDownList)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Horizontal.Alignment")

    End Sub

    '''<summary>
    '''__BuildControl__control111 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control111() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17609, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control114 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control114() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "Block"
        __ctrl.Value = "block"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control115 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control115() As Global.System.Web.UI.WebControls.ListItem

        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem

        __ctrl = New Global.System.Web.UI.WebControls.ListItem
        __ctrl.Text = "None"
        __ctrl.Value = "none"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control113 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control113(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control114

        __ctrl.Add(listItem1)

        Dim listItem2 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control115

        __ctrl.Add(listItem2)

    End Sub

    '''<summary>
    '''__BuildControl__control112 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control112() As Global.SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListDisplay"
        
        Me.__BuildControl__control113(__ctrl.Items)

        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control112)
        RemoveHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.DropDownList_Databinding)
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.DropDownList_Databinding)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17663, 522, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.DropDownList = CType(sender, Global.SolneZa.SDK.Web.UI.DropDownList)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Display")

    End Sub

    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control116() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __ctrl.TemplateControl = Me

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18185, 54, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control117 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control117() As Global.System.Web.UI.WebControls.FileUpload

        Dim __ctrl As Global.System.Web.UI.WebControls.FileUpload

        __ctrl = New Global.System.Web.UI.WebControls.FileUpload
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "FileUpload"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control117)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18239, 277, False})

        Return __ctrl
    End Function

    Public Sub __DataBinding__control117(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.WebControls.FileUpload = CType(sender, Global.System.Web.UI.WebControls.FileUpload)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        dataBindingExpressionBuilderTarget.Visible = CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Logo") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Icon") Or CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")).EndsWith(".Image")

    End Sub

    '''<summary>
    '''__BuildControl__control118 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control118() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDeleteCustomLogo"
        __ctrl.Visible = False
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control118)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18516, 206, False})

        Return __ctrl
    End Function


End Class
End Namespace
