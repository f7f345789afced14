Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    <DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim messageControl As New Global.SolneZa.SDK.Web.UI.Message()
        Message1 = messageControl
        messageControl.SkinID = "Message"
        messageControl.ApplyStyleSheetSkin(Me.Page)
        messageControl.ID = "Message1"
        Me.__PageInspector_SetTraceData(New Object() {messageControl, Nothing, 24232, 87, False})
        Return messageControl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_teamspeakserviceactions_ascx)
        Dim sendEmail As Global.SolneZa.SDK.Web.UI.PlaceHolder = __BuildControlPlaceHolderSendEmail()
        Dim deleteService As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim detachService As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim message As Global.SolneZa.SDK.Web.UI.Message
        Dim createSnapShot As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim restoreSnapShot As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim permReset As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim suspendEnable As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim changeSlots As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim changeOwner As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim setBillingInfo As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim reinstall As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(sendEmail)
        createSnapShot = __BuildControlPlaceHolderCreateSnapShot()
        parser.AddParsedSubObject(createSnapShot)
        restoreSnapShot = __BuildControlPlaceHolderRestoreSnapShot()
        parser.AddParsedSubObject(restoreSnapShot)
        permReset = __BuildControlPlaceHolderPermReset()
        parser.AddParsedSubObject(permReset)
        suspendEnable = __BuildControlPlaceHolderSuspendEnable()
        parser.AddParsedSubObject(suspendEnable)
        changeSlots = __BuildControlPlaceHolderChangeSlots()
        parser.AddParsedSubObject(changeSlots)
        changeOwner = __BuildControlPlaceHolderChangeOwner()
        parser.AddParsedSubObject(changeOwner)
        setBillingInfo = __BuildControlPlaceHolderSetBillindInfo()
        parser.AddParsedSubObject(setBillingInfo)
        reinstall = __BuildControlPlaceHolderReinstall()
        parser.AddParsedSubObject(reinstall)
        deleteService = __BuildControlPlaceHolderDeleteService()
        parser.AddParsedSubObject(deleteService)
        detachService = __BuildControlPlaceHolderDetachService()
        parser.AddParsedSubObject(detachService)
        message = __BuildControlMessage1()
        parser.AddParsedSubObject(message)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 368, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 1243, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 2131, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 4279, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 5067, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(4).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 6742, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(5).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 9573, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(6).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 12141, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(7).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 15422, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(8).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 18803, 12, True})
        __w.Write(vbCrLf & "    " & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(9).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 21909, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(10).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 24165, 67, True})
        __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Centered"" colspan=""2"">" & vbCrLf & "            ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(11).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 24319, 28, True})
        __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx", 24347, 19, False})
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
