Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/TaskScheduler/UserControls/TaskLog.ascx (absent from the source),
    ''' built from its markup (130): the tool bar and the repeater with the task's name in its header
    ''' and one row per step with the step's name and its log (debuglog=0) or, for an administrator,
    ''' its debug log.
    ''' </summary>
    Public Class interface_taskscheduler_usercontrols_tasklog_ascx
        Inherits Global.Web.TaskScheduler.TaskLog1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/TaskLog.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelContainer", .SkinID = "Panel", .IsHeaderContainer = True}
            PanelContainer.ApplyStyleSheetSkin(Me.Page)
            Dim panel As IParserAccessor = PanelContainer
            panel.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        "))
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            panel.AddParsedSubObject(toolBar)
            panel.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "        "))
            RepeaterTaskLog = New Global.System.Web.UI.WebControls.Repeater() With {.ID = "RepeaterTaskLog"}
            RepeaterTaskLog.HeaderTemplate = New HeaderTemplate(Me)
            RepeaterTaskLog.ItemTemplate = New StepTemplate("SolneZa_GridRow")
            RepeaterTaskLog.AlternatingItemTemplate = New StepTemplate("SolneZa_GridAlternatingRow")
            RepeaterTaskLog.FooterTemplate = New FooterTemplate()
            panel.AddParsedSubObject(RepeaterTaskLog)
            panel.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
            CType(Me, IParserAccessor).AddParsedSubObject(PanelContainer)
        End Sub

        Private Shared Function NewLabel(id As String, container As Control) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(container.Page)
            label.ID = id
            Return label
        End Function

        ''' <summary>The table's head: the task's name.</summary>
        Private Class HeaderTemplate
            Implements ITemplate

            Private ReadOnly _owner As interface_taskscheduler_usercontrols_tasklog_ascx

            Public Sub New(owner As interface_taskscheduler_usercontrols_tasklog_ascx)
                _owner = owner
            End Sub

            Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
                Dim parser As IParserAccessor = container
                parser.AddParsedSubObject(New LiteralControl("<table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table SolneZa_GridTable"" style=""margin-top:3px"">" &
                    "<tr class=""SolneZa_GridHeader""><td colspan=""2"" align=""center"">"))
                Dim label = NewLabel("LabelTaskName", container)
                AddHandler label.DataBinding, Sub(sender, e) label.Text = Convert.ToString(_owner.Task.Name)
                parser.AddParsedSubObject(label)
                parser.AddParsedSubObject(New LiteralControl("</td></tr>"))
            End Sub
        End Class

        ''' <summary>A step's row: its name and its log, or its debug log for an administrator.</summary>
        Private Class StepTemplate
            Implements ITemplate

            Private ReadOnly _rowClass As String

            Public Sub New(rowClass As String)
                _rowClass = rowClass
            End Sub

            Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
                Dim parser As IParserAccessor = container
                parser.AddParsedSubObject(New LiteralControl("<tr class=""" & _rowClass & """><td colspan=""2""><div>"))
                Dim label = NewLabel("LabelTaskStepName", container)
                label.EnableViewState = True
                AddHandler label.DataBinding, Sub(sender, e) label.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Name"))
                parser.AddParsedSubObject(label)
                parser.AddParsedSubObject(New LiteralControl("</div>"))
                Dim log As New LiteralControl()
                AddHandler log.DataBinding, Sub(sender, e) log.Text = LogOf(container)
                parser.AddParsedSubObject(log)
                parser.AddParsedSubObject(New LiteralControl("</td></tr>"))
            End Sub

            Private Shared Function LogOf(container As Control) As String
                If HttpContext.Current.Request.QueryString("debuglog") = "0" Then
                    Return Convert.ToString(DataBinder.Eval(container, "DataItem.LogHtmlWithDate"))
                End If
                Dim user = Global.SolneZa.SDK.Session.GetCurrentUser
                If user.UserType = Global.SolneZa.SDK.Objects.UserType.Admin Or (user.UserType = Global.SolneZa.SDK.Objects.UserType.SubAdmin And user.OwnerId = 2) Then
                    Return Convert.ToString(DataBinder.Eval(container, "DataItem.DebugLogHtmlWithDate"))
                End If
                Return String.Empty
            End Function
        End Class

        Private Class FooterTemplate
            Implements ITemplate

            Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
                CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</table>"))
            End Sub
        End Class

    End Class
End Namespace
