Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx (absent from the source),
    ''' built from its markup (132): the timer, the XmlHttp panel with the task's step, action, progress,
    ''' message, Start and Cancel buttons and status fields, and the script that sends Start and Cancel.
    ''' </summary>
    Public Class interface_taskscheduler_usercontrols_taskstatuspopup_ascx
        Inherits Global.Web.TaskScheduler.TaskStatusPopup1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx"
        End Sub

        Private Function NewLabel(id As String, Optional text As String = Nothing) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = id
            label.EnableViewState = False
            If text IsNot Nothing Then label.Text = text
            Return label
        End Function

        Private Function NewLink(id As String, url As String, text As String) As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim link As New Global.SolneZa.SDK.Web.UI.HyperLink()
            link.SkinID = "HyperLinkCommand"
            link.ApplyStyleSheetSkin(Me.Page)
            link.ID = id
            link.NavigateUrl = url
            link.Text = text
            Return link
        End Function

        Private Function NewButton(id As String, skin As String, text As String) As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            button.SkinID = skin
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = id
            button.Text = text
            button.Visible = False
            Return button
        End Function

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(New LiteralControl("<script type=""text/javascript"">        DisableModal = true;</script>" & vbCrLf))
            Timer1 = New Global.System.Web.UI.Timer() With {.ID = "Timer1", .Interval = 2000}
            parser.AddParsedSubObject(Timer1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<center>" & vbCrLf))

            XmlHttpPanel1 = New Global.SolneZa.SDK.Web.UI.XmlHttpPanel() With {.ID = "XmlHttpPanel1", .EnableClientScriptEvaluation = True, .OnClientResponseEnded = "ResponseReceived"}
            Dim panel As IParserAccessor = XmlHttpPanel1
            Dim spacer As String = "<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"
            panel.AddParsedSubObject(New LiteralControl("<table cellspacing=""0"" cellpadding=""0"" border=""0"" style=""padding-left: 5px;"" class=""Table"">" & spacer &
                "<tr><td class=""FieldValue Top"" colspan=""2""><table cellspacing=""0"" cellpadding=""0"" border=""0"" width=""100%"" class=""Table""><tr><td class=""Top"">"))
            LabelTask = NewLabel("LabelTask", "Task:")
            LabelTask.Visible = False
            panel.AddParsedSubObject(LabelTask)
            LabelTaskName = NewLabel("LabelTaskName")
            LabelTaskName.Visible = False
            panel.AddParsedSubObject(LabelTaskName)
            panel.AddParsedSubObject(New LiteralControl("</td><td style=""white-space:nowrap;padding-left:3px;"" class=""Top"" align=""right"">"))
            HyperLinkOpenPopUp = NewLink("HyperLinkOpenPopUp", "javascript:void OpenNewWindow()", "[ New Window ]")
            panel.AddParsedSubObject(HyperLinkOpenPopUp)
            panel.AddParsedSubObject(New LiteralControl("&nbsp;"))
            HyperLinkMoreInfo = NewLink("HyperLinkMoreInfo", "javascript:void ShowTaskInfo()", "[ Info ]")
            panel.AddParsedSubObject(HyperLinkMoreInfo)
            panel.AddParsedSubObject(New LiteralControl("</td></tr></table></td></tr><tr><td class=""FieldValue NoWrap"" colspan=""2"">"))
            LabelStep = NewLabel("LabelStep")
            panel.AddParsedSubObject(LabelStep)
            LabelStepName = NewLabel("LabelStepName")
            panel.AddParsedSubObject(LabelStepName)
            LabelStepCount = NewLabel("LabelStepCount")
            panel.AddParsedSubObject(LabelStepCount)
            panel.AddParsedSubObject(New LiteralControl("</td></tr>" & spacer & "<tr><td class=""FieldValue"">"))
            LabelStepAction = NewLabel("LabelStepAction")
            panel.AddParsedSubObject(LabelStepAction)
            panel.AddParsedSubObject(New LiteralControl("</td><td class=""FieldName"">"))
            LabelStepProgressPercent = NewLabel("LabelStepProgressPercent")
            panel.AddParsedSubObject(LabelStepProgressPercent)
            panel.AddParsedSubObject(New LiteralControl("</td></tr><tr><td colspan=""2"" align=""center"">"))
            PanelStepProgress = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelStepProgress"}
            panel.AddParsedSubObject(PanelStepProgress)
            panel.AddParsedSubObject(New LiteralControl("</td></tr>" & spacer & "<tr><td class=""SolneZa_VerticalSpacer Centered"" colspan=""2"">"))
            Message1 = New Global.SolneZa.SDK.Web.UI.Message() With {.ID = "Message1"}
            panel.AddParsedSubObject(Message1)
            panel.AddParsedSubObject(New LiteralControl("</td></tr><tr><td class=""Centered"" colspan=""2"">"))
            PanelButtons = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelButtons"}
            ButtonStart = NewButton("ButtonStart", "OKButton", "Start")
            ButtonCancel = NewButton("ButtonCancel", "CancelButton", "Cancel")
            CType(PanelButtons, IParserAccessor).AddParsedSubObject(ButtonStart)
            CType(PanelButtons, IParserAccessor).AddParsedSubObject(ButtonCancel)
            panel.AddParsedSubObject(PanelButtons)
            panel.AddParsedSubObject(New LiteralControl("</td></tr>" & spacer & "</table>"))
            HiddenFieldXmlHttpStatus = New Global.SolneZa.SDK.Web.UI.HiddenField() With {.ID = "HiddenFieldXmlHttpStatus"}
            panel.AddParsedSubObject(HiddenFieldXmlHttpStatus)
            HiddenFieldInitialStatus = New Global.SolneZa.SDK.Web.UI.HiddenField() With {.ID = "HiddenFieldInitialStatus"}
            panel.AddParsedSubObject(HiddenFieldInitialStatus)
            parser.AddParsedSubObject(XmlHttpPanel1)

            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</center>" & vbCrLf))
            RadScriptBlock1 = New Global.Telerik.Web.UI.RadScriptBlock() With {.ID = "RadScriptBlock1"}
            RadScriptBlock1.SetRenderMethodDelegate(AddressOf RenderScript)
            parser.AddParsedSubObject(RadScriptBlock1)
        End Sub

        Private Sub RenderScript(writer As HtmlTextWriter, container As Control)
            Dim send As String = "StopTimer();window.commandSent=true;var values = new Object();values[""Action""]=""{0}"";" &
                "values[""HiddenFieldXmlHttpStatus""]=$get('" & HiddenFieldXmlHttpStatus.ClientID & "').value;" &
                "values[""HiddenFieldInitialStatus""]=$get('" & HiddenFieldInitialStatus.ClientID & "').value;" &
                "$find('" & XmlHttpPanel1.ClientID & "').set_value(Sys.Serialization.JavaScriptSerializer.serialize(values));"
            writer.Write("<script type=""text/javascript"">" & vbCrLf)
            writer.Write("function OpenNewWindow() { SolneZa.TaskManager.showTaskPopUp(" & HttpUtility.JavaScriptStringEncode(Request.QueryString("taskid"), True) & "); }" & vbCrLf)
            writer.Write("function Start(){ if (!DisableOnSubmit($get('" & ButtonStart.ClientID & "'), null)) { return; } " & String.Format(send, "Start") & " }" & vbCrLf)
            writer.Write("function Cancel(){ if (!DisableOnSubmit($get('" & ButtonCancel.ClientID & "'), null)) { return; } " & String.Format(send, "Cancel") & " }" & vbCrLf)
            writer.Write("function ResponseReceived(){ var bt; switch($get('" & HiddenFieldXmlHttpStatus.ClientID & "').value) {" &
                         " case ""Canceling"": bt = $get('" & ButtonCancel.ClientID & "'); if(bt) DisableOnSubmit(bt,null); break;" &
                         " case ""Starting"": bt = $get('" & ButtonStart.ClientID & "'); if(bt) DisableOnSubmit(bt,null); break; } }" & vbCrLf)
            writer.Write("function ShowTaskInfo() { ShowModal(""" & Message_TaskInfo & """, """ & Message_TaskInfoHtml & """); }" & vbCrLf)
            writer.Write("</script>")
        End Sub

    End Class
End Namespace
