Imports SolneZa.SDK.Web
Imports SolneZa.SDK

Namespace ASP
    Partial Class interface_base_usercontrols_serverdetails_ascx
        Inherits Web.Base.ServerDetails

#Region "Methods"

        ''' <summary>
        '''     Builds the control tree and defines the dynamic tabs settings.
        ''' </summary>
        ''' <param name="__ctrl">The control being built.</param>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_serverdetails_ascx)
            ' Defines the dynamic tabs settings.
            __ctrl.DynamicTabsType = "ServerDetails"
            __ctrl.DynamicTabsTabStrip = "RadTabStripServerDetails"
            Dim panel As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim literal As System.Web.UI.LiteralControl
            ' Children go through IParserAccessor, the same path the page parser uses to add them.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The panel is added before the literal, so it renders first. Swapping these calls
            ' changes the order of the page markup.
            parser.AddParsedSubObject(panel)
            literal = __BuildControl__control200()
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        '''     Handles core framework init
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs before the control tree is built, so the children are added
            ' on top of it.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

#End Region

    End Class
End Namespace
