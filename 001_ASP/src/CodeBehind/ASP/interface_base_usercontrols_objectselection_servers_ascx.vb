Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/ObjectSelection/Servers.ascx (absent from the source; no markup): the control with its
    ''' virtual path and the server drop-down list that pages read through DropDownList.
    ''' </summary>
    Public Class interface_base_usercontrols_objectselection_servers_ascx
        Inherits Global.Web.Base.ServerSelection

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/Servers.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim list As New Global.SolneZa.SDK.Web.UI.AdvancedDropDownList()
            AdvancedDropDownList1 = list
            list.ID = "AdvancedDropDownList1"
            CType(Me, System.Web.UI.IParserAccessor).AddParsedSubObject(list)
        End Sub

    End Class
End Namespace
