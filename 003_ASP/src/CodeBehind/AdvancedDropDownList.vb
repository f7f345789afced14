Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx (ASP.interface_base_usercontrols_objectselection_advanceddropdownlist_ascx):
    ''' a drop-down list with its validator; the data fields its container gives go to the list.
    ''' </summary>
    Public Class AdvancedDropDownList
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents AdvancedDropDownList1 As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Protected WithEvents RequiredFieldValidator1 As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents ValidationContainer As System.Web.UI.HtmlControls.HtmlGenericControl

        Public Property DataTextField As String
        Public Property DataValueField As String

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            If Not String.IsNullOrEmpty(DataTextField) Then AdvancedDropDownList1.DataTextField = DataTextField
            If Not String.IsNullOrEmpty(DataValueField) Then AdvancedDropDownList1.DataValueField = DataValueField
        End Sub

        Public ReadOnly Property DropDownList As SolneZa.SDK.Web.UI.AdvancedDropDownList
            Get
                Return AdvancedDropDownList1
            End Get
        End Property

    End Class
End Namespace
