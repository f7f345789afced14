''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/Servers.ascx (no markup in the
''' source): the server drop-down list that pages read through DropDownList.
''' </summary>
Public Class ServerSelection
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents AdvancedDropDownList1 As SolneZa.SDK.Web.UI.AdvancedDropDownList

    Public Property LoadOnDemand As Boolean
    Public Property ShowVirtualServers As Boolean
    Public Property ToolTip As String
    Public Property AutoDataBind As Boolean
    Public Property AutoPostBack As Boolean

    Public ReadOnly Property DropDownList As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Get
            Return AdvancedDropDownList1
        End Get
    End Property

End Class
