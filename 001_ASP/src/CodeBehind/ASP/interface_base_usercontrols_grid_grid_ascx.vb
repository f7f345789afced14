Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/Grid/Grid.ascx (absent from the source), built
    ''' from its markup (052) without its client script: the tool bar over the RadGrid and the two
    ''' hidden fields.
    ''' </summary>
    Public Class interface_base_usercontrols_grid_grid_ascx
        Inherits Global.Web.Base.Grid

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Grid/Grid.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim container As New System.Web.UI.WebControls.Panel()
            PanelContainer = container
            container.SkinID = "Panel"
            container.ApplyStyleSheetSkin(Me.Page)
            container.ID = "PanelContainer"
            Dim containerParser As IParserAccessor = container
            containerParser.AddParsedSubObject(New LiteralControl("<div style=""overflow:hidden;"">"))
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            toolBar.DisableBottomBorder = True
            toolBar.CenterMessage = True
            containerParser.AddParsedSubObject(toolBar)
            containerParser.AddParsedSubObject(New LiteralControl("</div>"))
            Dim body As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            ContainerBody = body
            body.ID = "ContainerBody"
            body.Style("overflow") = "hidden"
            Dim grid As New Global.Telerik.Web.UI.RadGrid()
            WebGrid = grid
            grid.SkinID = "Grid"
            grid.ApplyStyleSheetSkin(Me.Page)
            grid.ID = "WebGrid"
            grid.AllowPaging = True
            grid.AutoGenerateColumns = True
            grid.AllowFilteringByColumn = True
            grid.EnableLinqExpressions = False
            CType(body, IParserAccessor).AddParsedSubObject(grid)
            containerParser.AddParsedSubObject(body)
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(container)
            For Each id As String In New String() {"HiddenFieldGridSettings", "HiddenFieldSelectedColumns"}
                Dim hidden As New System.Web.UI.WebControls.HiddenField()
                hidden.ID = id
                hidden.EnableViewState = False
                If id = "HiddenFieldGridSettings" Then HiddenFieldGridSettings = hidden Else HiddenFieldSelectedColumns = hidden
                parser.AddParsedSubObject(hidden)
            Next
        End Sub

    End Class
End Namespace
