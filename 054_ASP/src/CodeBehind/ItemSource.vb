Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSource.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ItemSource
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents LabelStartIndex As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxStartIndex As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents PlaceHolderIndex As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents LabelSource As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListSource As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents DialogLinkButtonConfigureItems As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents DialogLinkButtonConfigureDefaultItems As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents HiddenFieldCustomItems As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents PlaceHolderCustomList As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents LabelFileSystemFilterType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListFileSystemFilterType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelFilter As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFilter As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelExcludeFilter As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxExcludeFilter As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxIncludeSubDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelItemValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListItemValue As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelItemDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListItemDisplay As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxValueFormat As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDisplayRegex As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDisplayRegex As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDisplayFormat As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDisplayFormat As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderFileSystem As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    End Class
End Namespace
