' Builds part of the control tree for a game details user control. It produces a page view holding
' the nested game permissions control, a page view with a Run As identity form whose specific-user
' fields start hidden, and the opening rows of a console control table with two checkboxes and a
' stop commands label. Each leaf builder creates one control, stores it in the matching field so
' the inherited GameDetails code can reach it, applies the theme skin, sets its ID and fixed
' properties, and returns it. Container builders call leaf builders in page order and attach each
' result through IParserAccessor.AddParsedSubObject, so the call order sets the child order and
' the rendered HTML. Literal controls carry the surrounding table markup, split so that tags
' opened in one fragment are closed in a later one.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

        ''' <summary>
        ''' Whitespace literal that comes before the permissions control inside
        ''' PageViewFeaturePermissions. It carries no markup and only keeps the page layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1318() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                ")
            ' Each builder hands its new control and a fixed set of values to the page inspector
            ' hook before returning. Nothing in these builders reads that data back.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213625, 18, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the nested game permissions user control. The builder stores it in
        ''' GamePermissions1 before configuring it, so the field refers to this instance from the
        ''' start.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGamePermissions1() As interface_gamehosting_usercontrols_gamepermissions_ascx
            Dim ctrl As interface_gamehosting_usercontrols_gamepermissions_ascx = New interface_gamehosting_usercontrols_gamepermissions_ascx()
            Me.GamePermissions1 = ctrl
            ' A user control created with New has no page yet. InitializeAsUserControl attaches it
            ' to this page so it goes through the same initialization as one declared in markup.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "GamePermissions1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace literal, added last in PageViewFeaturePermissions after the
        ''' permissions control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1319() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213703, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the feature permissions tab: a RadPageView whose only child that is not
        ''' whitespace is the game permissions user control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewFeaturePermissions() As RadPageView
            Dim ctrl As RadPageView = New RadPageView()
            Me.PageViewFeaturePermissions = ctrl
            ' SkinID has to be set before ApplyStyleSheetSkin, because that call looks up the
            ' named skin in the page's style sheet theme. Properties assigned after the call
            ' override whatever the skin set.
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewFeaturePermissions"
            Dim ctrl1 As LiteralControl = Me.__BuildControl__control1318()
            Dim ctrl2 As interface_gamehosting_usercontrols_gamepermissions_ascx
            Dim ctrl3 As LiteralControl
            ' Children are appended in call order: leading whitespace, the permissions control,
            ' trailing whitespace. Reordering these calls reorders the rendered output.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ctrl1)
            ctrl2 = Me.__BuildControlGamePermissions1()
            parser.AddParsedSubObject(ctrl2)
            ctrl3 = Me.__BuildControl__control1319()
            parser.AddParsedSubObject(ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213536, 203, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Line break and indent literal. It holds no tags.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1320() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213739, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace for PageViewIdentity, added before PanelIdentity.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1321() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213832, 18, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the identity table with a spacer row spanning both columns, then starts the first
        ''' row and its FieldName cell. That row and cell stay open here and are closed by
        ''' control1323 and control1324, around the Run As label and dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1322() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""FieldName"">" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213902, 375, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for the Run As row. View state is off because Text is set to a constant on every
        ''' build, so nothing needs to survive a postback. If code changes Text at runtime, the
        ''' change is lost unless it is reassigned on each request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelRunAs() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelRunAs = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRunAs"
            ctrl.EnableViewState = False
            ctrl.Text = "Run As:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 214277, 105, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the Run As label cell and opens the value cell that receives the dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1323() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td class=""FieldValue"">" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 214382, 122, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Run As selector. AutoPostBack makes each selection change submit the form, so server
        ''' code can react to the new choice before the page is rendered again.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListRunAs() As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListRunAs = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListRunAs"
            ctrl.AutoPostBack = True
            ' The item source is named by two strings, an assembly and a full enum type name.
            ' Renaming or moving that type is not caught at compile time.
            ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
            ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.RunAs"
            ' The tooltip text contains line breaks, bold tags and a styled span. How it looks
            ' depends on how the skinned control renders ToolTip text.
            ctrl.ToolTip = "Select the Windows user that will be used to run the process.<br/><b>LocalSystem</b> has full permissions on the server and can be a security risk.<br/><b>TCAGame</b> is a guest with permissions limited to the game server directory.<br/><b>Specific User</b> lets you run the process as a Windows or Linux account that you have preconfigured. The user is created if it does not exist.<br/><b>User per Service</b> creates a user for each service.<br/><br/><span style=""color:#FF0000;"">*Some game servers might not be able to run if the user is not an administrator or Local System.</span>"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 214504, 966, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the dropdown's value cell and the first row, but leaves the table open so the
        ''' placeholder rows and closing fragment can follow inside it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1324() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 215470, 92, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the User row inside the placeholder. Each placeholder fragment opens and closes
        ''' whole rows, so hiding the placeholder removes both rows without leaving the table
        ''' unbalanced.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1325() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td class=""FieldName"">" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 215651, 128, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for the user name field. Like the other labels, it keeps no view state because
        ''' its text is fixed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSpecificUser() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelSpecificUser = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSpecificUser"
            ctrl.EnableViewState = False
            ctrl.Text = "User:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 215779, 110, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Switches from the User label cell to the value cell that holds the user name box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1326() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td class=""FieldValue"">" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 215889, 134, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' User name entry for the specific-user identity. MaxLength 255 is rendered as a limit on
        ''' what the browser lets you type. It is not a server-side check on posted values.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxSpecificUser() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxSpecificUser = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxSpecificUser"
            ctrl.MaxLength = 255
            ctrl.ToolTip = "Type the user and password that will be used to execute the process. The user should exist on all servers where this game is installed and have the correct permissions."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216023, 274, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the User row and opens the Password row with its FieldName cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1327() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td class=""FieldName"">" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216297, 202, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for the password field, built the same way as the other labels.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSpecificUserPassword() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelSpecificUserPassword = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSpecificUserPassword"
            ctrl.EnableViewState = False
            ctrl.Text = "Password:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216499, 122, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Switches from the Password label cell to the value cell for the masked box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1328() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td class=""FieldValue"">" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216621, 134, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Password entry for the specific-user identity, sharing the 255 browser-side limit. In
        ''' standard ASP.NET password mode, the posted value can be read on that request, but the
        ''' box renders empty afterwards. After an AutoPostBack from the Run As list, the field
        ''' therefore has to be typed again.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxSpecificUserPassword() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxSpecificUserPassword = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxSpecificUserPassword"
            ctrl.MaxLength = 255
            ctrl.TextMode = TextBoxMode.Password
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216755, 123, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the Password row, which ends the last row the placeholder contributes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1329() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 216878, 100, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the User and Password rows. Visible starts False, and an invisible PlaceHolder
        ''' renders none of its children. Both rows stay out of the HTML until code sets Visible to
        ''' True, but the child controls are still created and their fields assigned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderRunAsSpecificUser() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderRunAsSpecificUser = ctrl
            ctrl.ID = "PlaceHolderRunAsSpecificUser"
            ctrl.Visible = False
            Dim ctrl1 As LiteralControl = Me.__BuildControl__control1325()
            Dim ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim ctrl3 As LiteralControl
            Dim ctrl4 As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl5 As LiteralControl
            Dim ctrl6 As SolneZa.SDK.Web.UI.Label
            Dim ctrl7 As LiteralControl
            Dim ctrl8 As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl9 As LiteralControl
            ' Adds the placeholder's children in row order: User label and box, then Password
            ' label and box, each wrapped in the row and cell fragments that keep the table markup
            ' balanced.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ctrl1)
            ctrl2 = Me.__BuildControlLabelSpecificUser()
            parser.AddParsedSubObject(ctrl2)
            ctrl3 = Me.__BuildControl__control1326()
            parser.AddParsedSubObject(ctrl3)
            ctrl4 = Me.__BuildControlTextBoxSpecificUser()
            parser.AddParsedSubObject(ctrl4)
            ctrl5 = Me.__BuildControl__control1327()
            parser.AddParsedSubObject(ctrl5)
            ctrl6 = Me.__BuildControlLabelSpecificUserPassword()
            parser.AddParsedSubObject(ctrl6)
            ctrl7 = Me.__BuildControl__control1328()
            parser.AddParsedSubObject(ctrl7)
            ctrl8 = Me.__BuildControlTextBoxSpecificUserPassword()
            parser.AddParsedSubObject(ctrl8)
            ctrl9 = Me.__BuildControl__control1329()
            parser.AddParsedSubObject(ctrl9)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 215562, 1441, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds a closing spacer row and closes the identity table opened by control1322.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1330() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 217003, 221, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' No SkinID is set before ApplyStyleSheetSkin, so the theme's default skin for this Panel
        ''' type applies, if the theme defines one.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelIdentity() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            Me.PanelIdentity = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelIdentity"
            Dim ctrl1 As LiteralControl = Me.__BuildControl__control1322()
            Dim ctrl2 As SolneZa.SDK.Web.UI.Label
            Dim ctrl3 As LiteralControl
            Dim ctrl4 As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl5 As LiteralControl
            Dim ctrl6 As SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl7 As LiteralControl
            ' Child order is: table opening, Run As label, cell switch, dropdown, row close,
            ' hidden specific-user rows, table close. The placeholder must stay between
            ' control1324 and control1330 for its rows to land inside the table.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ctrl1)
            ctrl2 = Me.__BuildControlLabelRunAs()
            parser.AddParsedSubObject(ctrl2)
            ctrl3 = Me.__BuildControl__control1323()
            parser.AddParsedSubObject(ctrl3)
            ctrl4 = Me.__BuildControlDropDownListRunAs()
            parser.AddParsedSubObject(ctrl4)
            ctrl5 = Me.__BuildControl__control1324()
            parser.AddParsedSubObject(ctrl5)
            ctrl6 = Me.__BuildControlPlaceHolderRunAsSpecificUser()
            parser.AddParsedSubObject(ctrl6)
            ctrl7 = Me.__BuildControl__control1330()
            parser.AddParsedSubObject(ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213850, 3393, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace after PanelIdentity within PageViewIdentity.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1331() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 217243, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Identity tab, made of whitespace, PanelIdentity and whitespace. The page view's own skin
        ''' and ID are set before PanelIdentity and its nested controls are built and attached.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewIdentity() As RadPageView
            Dim ctrl As RadPageView = New RadPageView()
            Me.PageViewIdentity = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewIdentity"
            Dim ctrl1 As LiteralControl = Me.__BuildControl__control1321()
            Dim ctrl2 As SolneZa.SDK.Web.UI.Panel
            Dim ctrl3 As LiteralControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ctrl1)
            ctrl2 = Me.__BuildControlPanelIdentity()
            parser.AddParsedSubObject(ctrl2)
            ctrl3 = Me.__BuildControl__control1331()
            parser.AddParsedSubObject(ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 213753, 3526, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Another line break and indent literal with no tags.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1332() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 217279, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the console table with a spacer row, then a row with an empty FieldName cell. The
        ''' checkbox that follows sits in the value column, in line with the labelled fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1333() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td class=""FieldName"">" & vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td class=""FieldValue"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 217375, 423, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Checkbox for console input control. Text and ToolTip are set after the skin so they take
        ''' precedence over it. The tooltip carries HTML paragraph tags.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxControlConsoleInput() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxControlConsoleInput = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxControlConsoleInput"
            ctrl.Text = "Control console's input"
            ctrl.ToolTip = "Enable to have the service manager control the console's input. This is required on Linux if you specify stop commands. Some games are not compatible with this option.<p>On Linux if you have screen installed having this option enabled will attempt to close the game server by sending ctrl+c.</p><p>On Windows this option is not needed and enabling it will prevent SolneZa from sending control+c to stop the process. Only enable it if absolutely neccesary.</p>"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 217798, 590, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the input checkbox row and opens a second row, again with an empty FieldName
        ''' cell, for the output checkbox.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1334() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td class=""FieldName"">" & vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td class=""FieldValue"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 218388, 242, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Checkbox for console output control, configured the same way as the input checkbox: skin
        ''' first, then its own text and tooltip.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxControlConsoleOutput() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxControlConsoleOutput = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxControlConsoleOutput"
            ctrl.Text = "Control console's output"
            ctrl.ToolTip = "Enable to have the service manager control the console's output. This is useful if the game does not have console logging. It allows you to view the console output using the log viewer. Some games are not compatible with this option."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 218630, 366, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the output checkbox row and opens a row whose label cell has the Top class in
        ''' addition to FieldName.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1335() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td class=""FieldName Top"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 218996, 166, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for the stop console commands row, with view state off like the other fixed
        ''' labels.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelStopCommands() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelStopCommands = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelStopCommands"
            ctrl.EnableViewState = False
            ctrl.Text = "Stop Console Commands:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 219162, 144, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends the stop commands label cell and opens its value cell, leaving both the row and the
        ''' table open for the content that follows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control1336() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td class=""FieldValue"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 219306, 110, True})
            Return ctrl
        End Function

    End Class

End Namespace
