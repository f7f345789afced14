Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/TabToolBar.ascx (absent from the source), built
    ''' from its markup (129): the tool bar with its Save, Delete and Cancel buttons, the message
    ''' targets and the message.
    ''' </summary>
    Public Class interface_base_usercontrols_tabtoolbar_ascx
        Inherits Global.Web.Base.TabToolBar

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/TabToolBar.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim wrapper As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelWrapper = wrapper
            wrapper.ID = "PanelWrapper"
            wrapper.Style("position") = "relative"
            Dim toolBar As New Global.Telerik.Web.UI.RadToolBar()
            RadToolBar1 = toolBar
            toolBar.ID = "RadToolBar1"
            toolBar.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
            toolBar.EnableEmbeddedSkins = False
            toolBar.Skin = "SolneZa"
            toolBar.OnClientButtonClicked = "SolneZa.ToolBar.OnClientButtonClicked"
            toolBar.OnClientButtonClicking = "SolneZa.ToolBar.OnClientButtonClicking"
            For Each button As String() In New String()() {New String() {"TabToolBarSaveButton", "Save", "save"}, New String() {"TabToolBarDeleteButton", "Delete", "delete"}, New String() {"TabToolBarCancelButton", "Cancel", "cancel"}}
                Dim item As New Global.Telerik.Web.UI.RadToolBarButton()
                item.SkinID = button(0)
                item.ApplyStyleSheetSkin(Me.Page)
                item.Text = button(1)
                item.Value = button(2)
                item.PostBack = button(2) <> "cancel"
                toolBar.Items.Add(item)
            Next
            Dim wrapperParser As IParserAccessor = wrapper
            wrapperParser.AddParsedSubObject(toolBar)
            Dim messageTarget As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            PanelMessageTarget = messageTarget
            messageTarget.ID = "PanelMessageTarget"
            messageTarget.Style("width") = "0px"
            wrapperParser.AddParsedSubObject(messageTarget)
            wrapperParser.AddParsedSubObject(New LiteralControl("<div class=""SolneZa_RightToolBarIconsContainer"">"))
            Dim rightTarget As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            PanelMessageRightTarget = rightTarget
            rightTarget.ID = "PanelMessageRightTarget"
            rightTarget.Attributes("class") = "SolneZa_RightToolBarIcons"
            rightTarget.Style("width") = "0px"
            wrapperParser.AddParsedSubObject(rightTarget)
            wrapperParser.AddParsedSubObject(New LiteralControl("</div>"))
            Dim message As New Global.SolneZa.SDK.Web.UI.Message()
            Message1 = message
            message.ID = "Message1"
            message.UseToolTip = True
            wrapperParser.AddParsedSubObject(message)
            CType(Me, IParserAccessor).AddParsedSubObject(wrapper)
        End Sub

    End Class
End Namespace
