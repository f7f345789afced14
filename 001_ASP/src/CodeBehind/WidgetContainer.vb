Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/WidgetContainer.ascx (markup in 166): the
    ''' signed-in user's widgets of the page (the SDK's UserWidget rows, each a widget control of the
    ''' SDK's WidgetInterface) in docks of the widget's zone, their settings kept in their row's
    ''' module settings and saved when the widget hands them back, a closed one deleted.
    ''' </summary>
    Public Class WidgetContainer
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadDockLayout1 As Telerik.Web.UI.RadDockLayout
        Protected WithEvents Message2 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents RadDockZone1 As Telerik.Web.UI.RadDockZone
        Protected WithEvents RadDockZone2 As Telerik.Web.UI.RadDockZone
        Protected WithEvents RadDockZone3 As Telerik.Web.UI.RadDockZone
        Protected WithEvents RadDockZone4 As Telerik.Web.UI.RadDockZone
        Protected WithEvents RadDockZone5 As Telerik.Web.UI.RadDockZone
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents PanelConfiguration As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelConfigContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelModule As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListModule As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelWidget As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListWidget As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonAdd As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

        ''' <summary>The dock's command that closes (removes) its widget.</summary>
        Private Const CloseCommand As String = "Close"

        ''' <summary>
        ''' The widgets are controls made at run time: made again on every request, before their
        ''' postback is read.
        ''' </summary>
        Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
            If SolneZaPage Is Nothing OrElse Not SolneZa.SDK.Session.IsAuthenticated() Then Return
            Try
                For Each widget As UserWidget In UserWidget.GetUserWidgetsForPage(SolneZaPage.ModuleId, SolneZaPage.PageId).Cast(Of UserWidget)().OrderBy(Function(w) w.WidgetIndex)
                    AddWidget(widget, LoadControl(widget.UserControlPath))
                Next
            Catch ex As Exception
                Message2.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Puts the widget's control in a dock of the widget's zone (the first zone when it names
        ''' none of them), with its ids and its settings.
        ''' </summary>
        Protected Function AddWidget(widget As UserWidget, control As System.Web.UI.Control) As Telerik.Web.UI.RadDock
            Dim dock As New Telerik.Web.UI.RadDock() With {.ID = String.Format("RadDock_{0}_{1}_{2}", widget.ModuleId.Replace("-"c, "_"c), widget.UserControlId, widget.WidgetId)}
            dock.TitlebarContainer.Controls.Add(New System.Web.UI.LiteralControl(HttpUtility.HtmlEncode(widget.Name)))
            Dim widgetControl = TryCast(control, SolneZa.SDK.Web.Widgets.WidgetInterface)
            If widgetControl IsNot Nothing Then
                widgetControl.WidgetModuleId = widget.ModuleId
                widgetControl.WidgetUserControlId = widget.UserControlId
                widgetControl.WidgetId = widget.WidgetId
                widgetControl.Configuration = widget.GetModuleSettings(widget.ModuleId)
                widgetControl.Dock = dock
                AddHandler widgetControl.SaveSettings, Sub(s, args) SaveWidgetSettings(widget, args.Settings)
            End If
            AddHandler dock.Command, Sub(s, args) If args.CommandName = CloseCommand Then DeleteWidget(widget, dock)
            dock.Controls.Add(control)
            Dim zone As Telerik.Web.UI.RadDockZone = If(TryCast(FindControl(widget.WidgetZone), Telerik.Web.UI.RadDockZone), RadDockZone1)
            zone.Controls.Add(dock)
            Return dock
        End Function

        Private Sub SaveWidgetSettings(widget As UserWidget, settings As SolneZa.SDK.Database.XmlField)
            Try
                Message2.ShowMessage(If(widget.SaveModuleSettings(widget.ModuleId, settings), SolneZa.SDK.Resources.Objects.UserWidget.Message_Saved, SolneZa.SDK.Resources.Objects.UserWidget.Message_SaveError))
            Catch ex As Exception
                Message2.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub DeleteWidget(widget As UserWidget, dock As Telerik.Web.UI.RadDock)
            Try
                widget.Delete()
                dock.Visible = False
            Catch ex As Exception
                Message2.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
