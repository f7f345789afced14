Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''__BuildControlPageViewServiceInformation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPageViewServiceInformation() As Telerik.Web.UI.RadPageView
        Dim __ctrl As Telerik.Web.UI.RadPageView
        Me.PageViewServiceInformation = New Telerik.Web.UI.RadPageView
        __ctrl = Me.PageViewServiceInformation
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewServiceInformation"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control8)
        __parser.AddParsedSubObject(Me.__BuildControlPanelServiceContainer)
        __parser.AddParsedSubObject(Me.__BuildControl__control598)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5887, 70657, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control599 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control599() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 76544, 14, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control600 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control600() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 76644, 18, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control601 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control601() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=" & _
            """Table"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                   " & _
            " </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    " & _
            "        "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 76719, 343, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelGameId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameId() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelGameId = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelGameId
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameId"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Game Id:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77062, 124, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control602 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control602() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77186, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelGameIdDisplay control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameIdDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelGameIdDisplay = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelGameIdDisplay
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameIdDisplay"
        __ctrl.ToolTip = "The id used to identify the game."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77296, 135, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control603 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control603() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77431, 162, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelV1GameId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelV1GameId() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelV1GameId = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelV1GameId
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelV1GameId"
        __ctrl.EnableViewState = false
        __ctrl.Text = "v1 Game Id:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77593, 129, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control604 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control604() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77722, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlTextBoxV1GameId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxV1GameId() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxV1GameId = New Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = Me.TextBoxV1GameId
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxV1GameId"
        __ctrl.MaxLength = 15
        __ctrl.ToolTip = "The id of this game in your v1 control panel. This is used by the v1 service impo" & _
            "rt tool."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 77832, 209, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control605 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control605() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78041, 162, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelGameName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameName() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelGameName = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelGameName
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameName"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Name:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78203, 123, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control606 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control606() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78326, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlTextBoxName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxName = New Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = Me.TextBoxName
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxName"
        __ctrl.MaxLength = 100
        __ctrl.ToolTip = "The name used to identify the game."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78436, 152, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control607 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control607() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <div class=""Validator"">"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78588, 53, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlRequiredFieldValidatorName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidatorName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Me.RequiredFieldValidatorName = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        __ctrl = Me.RequiredFieldValidatorName
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorName"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxName"
        __ctrl.ValidationGroup = "GameSettings"
        __ctrl.ErrorMessage = "The game's name is required."
        __ctrl.SetFocusOnError = true
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78641, 232, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control608 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control608() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = "</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 78873, 168, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelShortName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelShortName() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelShortName = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelShortName
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelShortName"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Short Name:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79041, 130, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control609 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control609() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79171, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlTextBoxShortName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxShortName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxShortName = New Global.SolneZa.SDK.Web.UI.TextBox
        __ctrl = Me.TextBoxShortName
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxShortName"
        __ctrl.MaxLength = 25
        __ctrl.ToolTip = "The short name used to identify the game."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79281, 162, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control610 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control610() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <div class=""Validator"">"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79443, 53, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlRequiredFieldValidatorShortName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidatorShortName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Me.RequiredFieldValidatorShortName = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        __ctrl = Me.RequiredFieldValidatorShortName
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorShortName"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxShortName"
        __ctrl.ValidationGroup = "GameSettings"
        __ctrl.ErrorMessage = "The game's short name is required."
        __ctrl.SetFocusOnError = true
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79496, 248, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control611 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control611() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = "</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79744, 168, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelOperatingSystem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelOperatingSystem() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelOperatingSystem = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelOperatingSystem
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelOperatingSystem"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Operating System:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 79912, 142, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control612 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control612() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80054, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlDropDownOperatingSystem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownOperatingSystem() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownOperatingSystem = New Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = Me.DropDownOperatingSystem
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownOperatingSystem"
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.EnumType = "SolneZa.SDK.Resources.Objects.OperatingSystem"
        __ctrl.ToolTip = "The operating system where this game can be installed."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80164, 296, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control613 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control613() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80460, 162, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelMinSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelMinSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMinSlots = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelMinSlots
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMinSlots"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Min Slots:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80622, 128, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control614 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control614() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80750, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlNumericTextBoxMinSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxMinSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxMinSlots = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = Me.NumericTextBoxMinSlots
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxMinSlots"
        __ctrl.ToolTip = "The minimum number of slots supported by this game."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 80860, 218, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control615 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control615() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 81078, 162, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelMaxSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelMaxSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMaxSlots = New Global.SolneZa.SDK.Web.UI.Label
        __ctrl = Me.LabelMaxSlots
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMaxSlots"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Max Slots:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 81240, 128, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control616 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control616() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "          "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 81368, 110, true)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlNumericTextBoxMaxSlots control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxMaxSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxMaxSlots = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = Me.NumericTextBoxMaxSlots
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxMaxSlots"
        __ctrl.ToolTip = "The maximum number of slots supported by this game. Set to 0 for no limit."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 81478, 241, false)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control617 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control617() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl
        __ctrl.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 81719, 162, true)
        Return __ctrl
    End Function

End Class
End Namespace
