Namespace ASP
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_servicewebconsoleinput_ascx
        Inherits Global.Web.GameHosting.ServiceWebConsoleInput1

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceWebConsoleInput.ascx"
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        Private Function BuildControlLabelRConPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim control As New Global.SolneZa.SDK.Web.UI.Label()
            LabelRConPassword = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelRConPassword"
            control.Text = "RCon Password:"
            control.Visible = False
            Return control
        End Function

        Private Function BuildControlLabelRConCommand() As Global.SolneZa.SDK.Web.UI.Label
            Dim control As New Global.SolneZa.SDK.Web.UI.Label()
            LabelRConCommand = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelRConCommand"
            control.Text = "Command:"
            Return control
        End Function

        Private Function BuildControlTextBoxCommand() As Global.Telerik.Web.UI.RadTextBox
            Dim control As New Global.Telerik.Web.UI.RadTextBox()
            TextBoxCommand = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "TextBoxCommand"
            control.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            control.AutoPostBack = True
            control.AutoCompleteType = Global.System.Web.UI.WebControls.AutoCompleteType.Disabled
            Return control
        End Function

        Private Function BuildControlCheckBoxSaveRConPassword() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxSaveRConPassword = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "CheckBoxSaveRConPassword"
            control.Text = "Save"
            control.ForeColor = Global.System.Drawing.Color.White
            control.Visible = False
            Return control
        End Function

        Private Function BuildControlHiddenField1() As Global.System.Web.UI.WebControls.HiddenField
            Dim control As New Global.System.Web.UI.WebControls.HiddenField()
            HiddenField1 = control
            control.ID = "HiddenField1"
            Return control
        End Function

        Private Function BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim control As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PanelContainer"
            control.Height = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Dim parser As Global.System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(BuildControlLabelRConPassword())
            parser.AddParsedSubObject(BuildControlLabelRConCommand())
            parser.AddParsedSubObject(BuildControlTextBoxCommand())
            parser.AddParsedSubObject(BuildControlCheckBoxSaveRConPassword())
            parser.AddParsedSubObject(BuildControlHiddenField1())
            control.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf RenderPanelContainer))
            Return control
        End Function

        Private Sub RenderPanelContainer(writer As Global.System.Web.UI.HtmlTextWriter, parameterContainer As Global.System.Web.UI.Control)
            writer.Write(vbCrLf & "    <table width=""100%"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""NoWrap"">")
            parameterContainer.Controls(0).RenderControl(writer)
            parameterContainer.Controls(1).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "            <td style=""width:100%"">")
            parameterContainer.Controls(2).RenderControl(writer)
            parameterContainer.Controls(3).RenderControl(writer)
            writer.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    ")
            parameterContainer.Controls(4).RenderControl(writer)
            writer.Write(vbCrLf & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function loadpwd() {" & vbCrLf & "        var value = document.getElementById(""")
            writer.Write(HiddenField1.ClientID)
            writer.Write(""").value;" & vbCrLf & "        $find(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").set_autoPostBack(false);" & vbCrLf & "        $find(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").set_value(value);" & vbCrLf & "        $find(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").set_autoPostBack(false);" & vbCrLf & "        document.getElementById(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").focus();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    document.getElementById(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").onkeydown = function (e) {  " & vbCrLf & "        if (e.keyCode == 13) {" & vbCrLf & "            $find(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").set_autoPostBack(true);" & vbCrLf & "        } else {" & vbCrLf & "            $find(""")
            writer.Write(TextBoxCommand.ClientID)
            writer.Write(""").set_autoPostBack(false);" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    if (window.MVCEnabled) {" & vbCrLf & "        window.top.$("".detail"").css(""position"", ""relative"");" & vbCrLf & "        window.top.kendo.ui.progress(window.top.$("".detail""), false);" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf & vbCrLf)
        End Sub

        Private Sub BuildControlTree(ctrl As interface_gamehosting_usercontrols_servicewebconsoleinput_ascx)
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildControlPanelContainer())
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
