Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSource.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx): the controls its compiled class assigns, and the page logic: the source of a list item's choices (a custom list or the file system).
    ''' </summary>
    Public Class ItemSource
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements IItemConfig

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


        Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

        ''' <summary>
        ''' The item source settings as a list item's configuration (an XmlField document).
        ''' </summary>
        Public Function GetConfig() As String Implements IItemConfig.GetConfig
            Dim config As New XmlField()
            GetConfig(config)
            Return config.ToString()
        End Function

        Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
            SetConfig(New XmlField(config))
        End Sub

        ''' <summary>
        ''' The custom list of an item's configuration (key CustomItems).
        ''' </summary>
        Public Shared Function GetCustomItems(ByVal config As String) As CustomDataSourceItem()
            Dim items = TryCast(New XmlField(config).GetObject("CustomItems"), CustomDataSourceItem())
            Return If(items, New CustomDataSourceItem() {})
        End Function

        ''' <summary>
        ''' Shows the item source settings of a form item's configuration.
        ''' </summary>
        Public Sub SetConfig(ByVal config As XmlField)
            NumericTextBoxStartIndex.Text = CStr(config.GetValue("StartIndex", 0))
            DropDownListSource.SelectedValue = CStr(config.GetValue("Source", ItemDataSource.CustomList.ToString()))
            Dim items = TryCast(config.GetObject("CustomItems"), CustomDataSourceItem())
            HiddenFieldCustomItems.Value = If(items Is Nothing, String.Empty, SolneZa.SDK.Misc.ObjectXml.ObjectToXml(items))
            DropDownListFileSystemFilterType.SelectedValue = CStr(config.GetValue("FileSystemFilterType", ItemFileSystemSourceType.Files.ToString()))
            TextBoxFilter.Text = CStr(config.GetValue("Filter", String.Empty))
            TextBoxExcludeFilter.Text = CStr(config.GetValue("ExcludeFilter", String.Empty))
            CheckBoxIncludeSubDirectories.Checked = CBool(config.GetValue("IncludeSubDirectories", False))
            DropDownListItemValue.SelectedValue = CStr(config.GetValue("ItemValue", ItemFileSourceFormat.FileName.ToString()))
            DropDownListItemDisplay.SelectedValue = CStr(config.GetValue("ItemDisplay", ItemFileSourceFormat.FileName.ToString()))
            TextBoxValueFormat.Text = CStr(config.GetValue("ValueFormat", String.Empty))
            TextBoxDisplayRegex.Text = CStr(config.GetValue("DisplayRegex", String.Empty))
            TextBoxDisplayFormat.Text = CStr(config.GetValue("DisplayFormat", String.Empty))
            ShowSource()
        End Sub

        ''' <summary>
        ''' Writes the item source settings into a form item's configuration.
        ''' </summary>
        Public Sub GetConfig(ByVal config As XmlField)
            config("StartIndex") = NumericTextBoxStartIndex.IntegerValue
            config("Source") = DropDownListSource.SelectedValue
            If HiddenFieldCustomItems.Value <> String.Empty Then
                config.SetObject("CustomItems", SolneZa.SDK.Misc.ObjectXml.XmlToObject(HiddenFieldCustomItems.Value, GetType(CustomDataSourceItem())))
            End If
            config("FileSystemFilterType") = DropDownListFileSystemFilterType.SelectedValue
            config("Filter") = TextBoxFilter.Text
            config("ExcludeFilter") = TextBoxExcludeFilter.Text
            config("IncludeSubDirectories") = CheckBoxIncludeSubDirectories.Checked
            config("ItemValue") = DropDownListItemValue.SelectedValue
            config("ItemDisplay") = DropDownListItemDisplay.SelectedValue
            config("ValueFormat") = TextBoxValueFormat.Text
            config("DisplayRegex") = TextBoxDisplayRegex.Text
            config("DisplayFormat") = TextBoxDisplayFormat.Text
        End Sub

        Protected Sub DropDownListSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListSource.SelectedIndexChanged
            ShowSource()
        End Sub

        ''' <summary>
        ''' The custom list and the file system settings show for their own source only.
        ''' </summary>
        Private Sub ShowSource()
            Dim fileSystem As Boolean = DropDownListSource.SelectedValue = ItemDataSource.FileSystem.ToString()
            PlaceHolderCustomList.Visible = Not fileSystem
            PlaceHolderFileSystem.Visible = fileSystem
        End Sub
    End Class
End Namespace
