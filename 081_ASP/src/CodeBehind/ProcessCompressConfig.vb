Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ProcessCompressConfig.ascx (ASP.interface_base_usercontrols_processcompressconfig_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ProcessCompressConfig
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelUserControls As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListSource As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelCustomFiles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomFiles As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TRSpecificFiles As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelSavePath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSavePath As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCompressedFileName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompressedFileName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DropDownListCompressionType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxDeleteOriginalFiles As SolneZa.SDK.Web.UI.CheckBox

    End Class
End Namespace
