Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/ServiceAffinity.ascx (markup in 102):
    ''' the controls of its markup.
    ''' </summary>
    Public Class ServiceAffinity
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Label As System.Web.UI.WebControls.Label
        Protected WithEvents DropDownListProcessorGroup As System.Web.UI.WebControls.DropDownList
        Protected WithEvents PlaceHolderAffinity As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents LinkButton As System.Web.UI.WebControls.LinkButton
        Protected WithEvents RadScriptBlockToggleAffinity As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents TRNumaNode As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents SpanScript As System.Web.UI.HtmlControls.HtmlGenericControl

    End Class
End Namespace
