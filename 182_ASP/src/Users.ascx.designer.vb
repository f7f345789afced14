Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_objectselection_users_ascx
    Inherits Global.Web.Base.Users2

    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/Users.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManagerProxy1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManagerProxy1 = proxy
        proxy.ID = "RadAjaxManagerProxy1"
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAdvancedDropDownList1() As interface_base_usercontrols_objectselection_advanceddropdownlist_ascx
        Dim dropDown As New interface_base_usercontrols_objectselection_advanceddropdownlist_ascx()
        AdvancedDropDownList1 = dropDown
        dropDown.InitializeAsUserControl(Me.Page)
        dropDown.ID = "AdvancedDropDownList1"
        dropDown.DataTextField = "UserName"
        dropDown.DataValueField = "UserId"
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxShowAllUsers() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxShowAllUsers = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxShowAllUsers"
        checkBox.Text = "Show all users"
        checkBox.AutoPostBack = True
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_objectselection_users_ascx)
        Dim proxy As Global.Telerik.Web.UI.RadAjaxManagerProxy = __BuildControlRadAjaxManagerProxy1()
        Dim dropDown As interface_base_usercontrols_objectselection_advanceddropdownlist_ascx
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        dropDown = __BuildControlAdvancedDropDownList1()
        parser.AddParsedSubObject(dropDown)
        checkBox = __BuildControlCheckBoxShowAllUsers()
        parser.AddParsedSubObject(checkBox)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf)
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & vbCrLf & "function ")
        __w.Write(Me.ClientID)
        __w.Write("_RequestingHandler(comboBox)" & vbCrLf & "{" & vbCrLf & "    cbx = $get('")
        __w.Write(CheckBoxShowAllUsers.ClientID)
        __w.Write("');" & vbCrLf & "    if(cbx)" & vbCrLf & "        comboBox.ClientDataString = cbx.checked.toString();" & vbCrLf & "    else" & vbCrLf & "        comboBox.ClientDataString = ""false"";" & vbCrLf & "}" & vbCrLf & vbCrLf & "function ")
        __w.Write(Me.ClientID)
        __w.Write("_ShowAll()" & vbCrLf & "{" & vbCrLf & "    var combo = ")
        __w.Write(AdvancedDropDownList1.DropDownList.ClientID)
        __w.Write(";" & vbCrLf & "    combo.ClearItems();" & vbCrLf & "    combo.HideDropDown();" & vbCrLf & "}" & vbCrLf & "</script>")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
