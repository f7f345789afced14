Imports System.Collections.Specialized
Imports System.Web.UI
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms
Imports SolneZa.SDK.Objects

''' <summary>
''' Dynamic forms: items set up by the form builder's item editors and saved, shown by the form
''' viewer, filled in (posted values) and read back from the values field the page handed in.
''' </summary>
Public Class DynamicFormTests

    Private Shared Function Build(Of T As System.Web.UI.UserControl)(ctrl As T) As T
        ctrl.InitializeAsUserControl(If(CType(System.Web.HttpContext.Current?.Handler, System.Web.UI.Page), New System.Web.UI.Page()))
        Return ctrl
    End Function

    ''' <summary>Posts a value to a control as the browser would, raising its change event.</summary>
    Private Shared Sub Post(ctrl As Control, value As String)
        Dim handler = CType(ctrl, IPostBackDataHandler)
        If handler.LoadPostData(ctrl.UniqueID, New NameValueCollection From {{ctrl.UniqueID, value}}) Then handler.RaisePostDataChangedEvent()
    End Sub

    Private Shared Function Variable(id As Integer, name As String) As CustomVariable
        Return New CustomVariable With {.Source = "Tests", .SourceId = "1", .VariableId = id, .Name = name}
    End Function

    Private Shared Function Item(id As Integer, type As DynamicFormItemType, variableId As Integer, config As String, Optional required As Boolean = False) As DynamicFormItem
        Return New DynamicFormItem With {.Source = "Tests", .SourceId = "1", .DynamicFormId = 1, .ItemId = id, .ItemType = type, .VariableSource = "Tests", .VariableSourceId = "1",
            .VariableId = variableId, .Label = "Item " & id, .Description = String.Empty, .Configuration = config, .ViewOrder = id, .ValueRequired = required, .RequiredMessage = "Value " & id & " is required"}
    End Function

    Private Class FormBuilderControl
        Inherits ASP.interface_base_usercontrols_dynamicforms_formbuilder_ascx

        Public Sub Open()
            DynamicFormSource = "Tests"
            InitializeAsUserControl(CType(System.Web.HttpContext.Current.Handler, System.Web.UI.Page))
            OnLoad(EventArgs.Empty)
        End Sub

        ''' <summary>Adds an item as a user does: New Item, its type, variable and label, the type's settings, Save.</summary>
        Public Sub AddItem(type As DynamicFormItemType, variableId As Integer, label As String, Optional settings As Action(Of Control) = Nothing)
            RadTreeViewItems.RaisePostBackEvent("__NewItem")
            DropDownListItemType.SelectedValue = type.ToString()
            DropDownListItemType_SelectedIndexChanged(DropDownListItemType, EventArgs.Empty)
            DropDownListVariable.SelectedValue = "Tests|1|" & variableId
            TextBoxLabel.Text = label
            If settings IsNot Nothing Then settings(PlaceHolderItemConfig.FindControl("ItemConfig"))
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub
    End Class

    ''' <summary>
    ''' A form built in the form builder with a text box, a numeric box and a repeat section is
    ''' shown by the form viewer; the values posted are read back from the page's values field.
    ''' </summary>
    <MariaDbFact>
    Public Sub Form_BuiltFilledAndReadBack()
        UseApplicationDatabase("solneza_web_settings_tests")
        Try
            UsePage(query:="SourceId=1&FormId=1")
            Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            db.ExecuteNonQuery("DELETE FROM dynamicFormItems WHERE source = 'Tests'")
            db.ExecuteNonQuery("DELETE FROM CustomVariables WHERE Source = 'Tests'")
            Dim customs As New ObjectList(Variable(1, "HostName"), Variable(2, "MaxPlayers"), Variable(3, "Maps"))
            For Each customVariable As CustomVariable In customs
                customVariable.DefaultValue = String.Empty
                Assert.True(customVariable.Save())
            Next

            Dim builder As New FormBuilderControl()
            builder.Open()
            builder.AddItem(DynamicFormItemType.TextBox, 1, "Host name")
            builder.AddItem(DynamicFormItemType.NumericTextBox, 2, "Players")
            builder.AddItem(DynamicFormItemType.RepeatSection, 3, "Maps",
                            Sub(editor) CType(editor.FindControl("TextBoxNewTemplate"), System.Web.UI.WebControls.TextBox).Text = "map new_map")
            Dim items = DynamicFormItem.GetDynamicFormItems("Tests", "1", 1)
            Assert.Equal(New DynamicFormItemType() {DynamicFormItemType.TextBox, DynamicFormItemType.NumericTextBox, DynamicFormItemType.RepeatSection},
                         items.Cast(Of DynamicFormItem).OrderBy(Function(i) i.ViewOrder).Select(Function(i) i.ItemType).ToArray())

            Dim values As New XmlField()
            values("HostName") = "old name"
            values("Maps") = "map one" & vbNewLine & "map two"
            Dim viewer = Build(New ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx())
            viewer.SetFormDataSource(New ObjectList(), customs, values, items)

            Post(viewer.FindControl("Item1").FindControl("TextBox1"), "My server")
            Post(viewer.FindControl("Item2").FindControl("NumericTextBoxItem"), "24")
            CType(viewer.FindControl("Item3").FindControl("LinkButtonAddNew"), IPostBackEventHandler).RaisePostBackEvent(String.Empty)

            Assert.Equal("My server", values("HostName"))
            Assert.Equal("24", values("MaxPlayers"))
            Assert.Equal("map one" & vbNewLine & "map two" & vbNewLine & "map new_map", values("Maps"))
        Finally
            EndRequest()
        End Try
    End Sub

    ''' <summary>A required item posted empty is refused with its message; the value stays.</summary>
    <Fact>
    Public Sub Viewer_RefusesRequiredItemLeftEmpty()
        Dim values As New XmlField()
        values("HostName") = "old name"
        Dim viewer = Build(New ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx())
        viewer.Message = New SolneZa.SDK.Web.UI.Message()
        Dim items = {NodeConfig.GetNodeConfigFromDynamicFormItem(Item(1, DynamicFormItemType.TextBox, 1, String.Empty, required:=True))}
        viewer.SetFormDataSource(New ObjectList(), New ObjectList(Variable(1, "HostName")), values, items)

        Post(viewer.FindControl("Item1").FindControl("TextBox1"), "")

        Assert.Equal("old name", values("HostName"))
        Assert.Equal(1, viewer.Message.MessageCount)
        Dim validator = CType(viewer.FindControl("Item1").FindControl("RequiredFieldValidatorTextBox1"), System.Web.UI.WebControls.BaseValidator)
        Assert.Equal("Value 1 is required", validator.ErrorMessage)
    End Sub

    ''' <summary>
    ''' The parser reads a value from the text through its template line, puts the marker in its
    ''' place, and lists a variable whose line matches nothing.
    ''' </summary>
    <Fact>
    Public Sub Parser_ReadsValuesAndListsUnmatched()
        Dim values As New XmlField()
        Dim customs As New ObjectList(Variable(1, "HostName"), Variable(2, "Missing"))
        Dim parser As New FormParser(New ObjectList(), customs, values,
                                     "hostname $HostName$ .+" & vbLf & "missing $Missing$ \d+", "hostname : My server" & vbLf & "other 1", CommentTypes.None)

        Assert.Equal(" My server", values("HostName"))
        Assert.StartsWith("hostname $HostName$ .+", parser.CurrentTemplateWithVariables)
        Assert.Equal({"Missing"}, parser.UnmatchedVariables)
    End Sub

End Class
