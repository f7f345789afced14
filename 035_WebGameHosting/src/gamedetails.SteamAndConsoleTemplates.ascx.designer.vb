Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''__BuildControl__control1434 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1434() As Global.System.Web.UI.HtmlControls.HtmlTableCell


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 272)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 272)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

#End ExternalSource
        Dim __ctrl1435 As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 274)
        __ctrl1435 = Me.__BuildControl__control1435

#End ExternalSource
        Dim __ctrlDropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl1436 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 274)
        __parser.AddParsedSubObject(__ctrl1435)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 274)
        __ctrlDropDownList = Me.__BuildControlDropDownListCommandLinesTemplate

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 274)
        __parser.AddParsedSubObject(__ctrlDropDownList)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 275)
        __ctrl1436 = Me.__BuildControl__control1436

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 275)
        __parser.AddParsedSubObject(__ctrl1436)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 272)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 240950, 272, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 276)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1430 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control1430(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1431 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 269)
        __ctrl1431 = Me.__BuildControl__control1431

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 269)
        __ctrl.Add(__ctrl1431)

#End ExternalSource
        Dim __ctrl1434 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 271)
        __ctrl1434 = Me.__BuildControl__control1434

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 271)
        __ctrl.Add(__ctrl1434)

#End ExternalSource

    End Sub

    '''<summary>
    '''__BuildControlTRGameCommandLineTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRGameCommandLineTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 268)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 268)
        Me.TRGameCommandLineTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 268)
        __ctrl.ID = "TRGameCommandLineTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 269)
        Me.__BuildControl__control1430(__ctrl.Cells)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 268)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 240606, 647, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 278)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1437 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1437() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 280)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    " & _
                        "        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 293)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241253, 116, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 286)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelSteamTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamTemplate() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        Me.LabelSteamTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl.ID = "LabelSteamTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        __ctrl.Text = "Steam Settings:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241369, 138, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 296)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1438 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1438() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 301)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td class=""Fie" & _
                        "ldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 308)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241507, 122, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 304)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlDropDownListSteamTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListSteamTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        Me.DropDownListSteamTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        __ctrl.SkinID = "DropDownList"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        __ctrl.ID = "DropDownListSteamTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        __ctrl.AutoPostBack = True

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241629, 173, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 309)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1439 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1439() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 313)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                        "    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 325)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241802, 182, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 318)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelPunkbusterTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelPunkbusterTemplate() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        Me.LabelPunkbusterTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl.ID = "LabelPunkbusterTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        __ctrl.Text = "Punkbuster Settings:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 241984, 148, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 328)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1440 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1440() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 333)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td class=""Fie" & _
                        "ldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 340)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242132, 122, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 336)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlDropDownListPunkbusterTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListPunkbusterTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        Me.DropDownListPunkbusterTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        __ctrl.SkinID = "DropDownList"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        __ctrl.ID = "DropDownListPunkbusterTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        __ctrl.AutoPostBack = True

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242254, 178, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 341)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1441 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1441() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 345)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                        "    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 357)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242432, 182, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 350)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelFileManager control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFileManager() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        Me.LabelFileManager = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl.ID = "LabelFileManager"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        __ctrl.Text = "File Manager:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242614, 134, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 360)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1442 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1442() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 365)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td class=""Fie" & _
                        "ldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 372)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242748, 122, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 368)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlDropDownListFileManagerTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListFileManagerTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        Me.DropDownListFileManagerTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        __ctrl.SkinID = "DropDownList"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        __ctrl.ID = "DropDownListFileManagerTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        __ctrl.AutoPostBack = True

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 242870, 179, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 373)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1443 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1443() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 377)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 381)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243049, 92, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 380)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1446 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1446() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 393)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 395)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243239, 34, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 394)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelTextConsole control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelTextConsole() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        Me.LabelTextConsole = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl.ID = "LabelTextConsole"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrl.Text = "Text Console:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243273, 134, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1447 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1447() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 401)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 407)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243407, 30, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 403)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1445 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1445() As Global.System.Web.UI.HtmlControls.HtmlTableCell


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 390)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 390)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

#End ExternalSource
        Dim __ctrl1446 As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 392)
        __ctrl1446 = Me.__BuildControl__control1446

#End ExternalSource
        Dim __ctrlLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl1447 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 392)
        __parser.AddParsedSubObject(__ctrl1446)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __ctrlLabel = Me.__BuildControlLabelTextConsole

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 396)
        __parser.AddParsedSubObject(__ctrlLabel)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 397)
        __ctrl1447 = Me.__BuildControl__control1447

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 397)
        __parser.AddParsedSubObject(__ctrl1447)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 390)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243217, 225, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 408)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1449 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1449() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 412)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 414)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243495, 34, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 413)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlDropDownListTextConsoleTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListTextConsoleTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        Me.DropDownListTextConsoleTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrl.SkinID = "DropDownList"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrl.ID = "DropDownListTextConsoleTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrl.AutoPostBack = True

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243529, 179, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1450 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1450() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 419)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 421)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243708, 30, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 420)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1448 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1448() As Global.System.Web.UI.HtmlControls.HtmlTableCell


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 407)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 407)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

#End ExternalSource
        Dim __ctrl1449 As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 409)
        __ctrl1449 = Me.__BuildControl__control1449

#End ExternalSource
        Dim __ctrlDropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl1450 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 409)
        __parser.AddParsedSubObject(__ctrl1449)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __ctrlDropDownList = Me.__BuildControlDropDownListTextConsoleTemplate

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 415)
        __parser.AddParsedSubObject(__ctrlDropDownList)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 416)
        __ctrl1450 = Me.__BuildControl__control1450

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 416)
        __parser.AddParsedSubObject(__ctrl1450)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 407)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243472, 271, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 422)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1444 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control1444(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1445 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 389)
        __ctrl1445 = Me.__BuildControl__control1445

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 389)
        __ctrl.Add(__ctrl1445)

#End ExternalSource
        Dim __ctrl1448 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 406)
        __ctrl1448 = Me.__BuildControl__control1448

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 406)
        __ctrl.Add(__ctrl1448)

#End ExternalSource

    End Sub

    '''<summary>
    '''__BuildControlTRTextConsoleTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRTextConsoleTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 388)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 388)
        Me.TRTextConsoleTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 388)
        __ctrl.ID = "TRTextConsoleTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 389)
        Me.__BuildControl__control1444(__ctrl.Cells)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 388)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243141, 633, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 424)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1451 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1451() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 438)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 440)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243774, 26, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 439)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1454 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1454() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 445)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 447)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243897, 34, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 446)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelWebConsole control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelWebConsole() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        Me.LabelWebConsole = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl.ID = "LabelWebConsole"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrl.Text = "Web Console:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243931, 132, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1455 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1455() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 453)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 459)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244063, 30, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 455)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1453 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1453() As Global.System.Web.UI.HtmlControls.HtmlTableCell


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 443)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 443)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

#End ExternalSource
        Dim __ctrl1454 As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 444)
        __ctrl1454 = Me.__BuildControl__control1454

#End ExternalSource
        Dim __ctrlLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl1455 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 444)
        __parser.AddParsedSubObject(__ctrl1454)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __ctrlLabel = Me.__BuildControlLabelWebConsole

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 448)
        __parser.AddParsedSubObject(__ctrlLabel)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 449)
        __ctrl1455 = Me.__BuildControl__control1455

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 449)
        __parser.AddParsedSubObject(__ctrl1455)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 443)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243875, 223, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 460)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1457 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1457() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 464)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 466)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244151, 34, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 465)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlDropDownListWebConsoleTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListWebConsoleTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        Me.DropDownListWebConsoleTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrl.SkinID = "DropDownList"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrl.ID = "DropDownListWebConsoleTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrl.AutoPostBack = True

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244185, 178, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1458 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1458() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 471)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 473)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244363, 30, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 472)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1456 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1456() As Global.System.Web.UI.HtmlControls.HtmlTableCell


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 459)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 459)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

#End ExternalSource
        Dim __ctrl1457 As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 461)
        __ctrl1457 = Me.__BuildControl__control1457

#End ExternalSource
        Dim __ctrlDropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl1458 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 461)
        __parser.AddParsedSubObject(__ctrl1457)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __ctrlDropDownList = Me.__BuildControlDropDownListWebConsoleTemplate

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 467)
        __parser.AddParsedSubObject(__ctrlDropDownList)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 468)
        __ctrl1458 = Me.__BuildControl__control1458

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 468)
        __parser.AddParsedSubObject(__ctrl1458)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 459)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244128, 270, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 474)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1452 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control1452(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1453 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 442)
        __ctrl1453 = Me.__BuildControl__control1453

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 442)
        __ctrl.Add(__ctrl1453)

#End ExternalSource
        Dim __ctrl1456 As Global.System.Web.UI.HtmlControls.HtmlTableCell


#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 458)
        __ctrl1456 = Me.__BuildControl__control1456

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 458)
        __ctrl.Add(__ctrl1456)

#End ExternalSource

    End Sub

    '''<summary>
    '''__BuildControlTRWebConsoleTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRWebConsoleTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow


        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 441)
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 441)
        Me.TRWebConsoleTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 441)
        __ctrl.ID = "TRWebConsoleTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 442)
        Me.__BuildControl__control1452(__ctrl.Cells)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 441)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 243800, 629, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 476)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1459 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1459() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 486)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    " & _
                        "        <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 499)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244429, 116, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 492)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControlLabelFeaturePermissionsTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFeaturePermissionsTemplate() As Global.SolneZa.SDK.Web.UI.Label


        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        Me.LabelFeaturePermissionsTemplate = __ctrl

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl.SkinID = "Label"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl.ApplyStyleSheetSkin(Me.Page)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl.ID = "LabelFeaturePermissionsTemplate"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl.EnableViewState = False

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        __ctrl.Text = "Feature Permissions:"

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244545, 156, False)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 502)
        Return __ctrl

#End ExternalSource

    End Function

    '''<summary>
    '''__BuildControl__control1460 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1460() As Global.System.Web.UI.LiteralControl


        Dim __ctrl As Global.System.Web.UI.LiteralControl

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 507)
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td class=""Fie" & _
                        "ldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 514)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 244701, 122, True)

#End ExternalSource

#ExternalSource("/usercontrols/gamehosting/gamedetails.ascx", 510)
        Return __ctrl

#End ExternalSource

    End Function

End Class
End Namespace
