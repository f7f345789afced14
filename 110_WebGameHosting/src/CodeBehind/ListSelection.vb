Imports System.Web.UI.WebControls

''' <summary>
''' Selected values of the list boxes and drop-downs of the game hosting settings parts, and the
''' server selection methods by name (the list's enum resource gives their captions), and the
''' custom mail templates to choose from.
''' </summary>
Friend Module ListSelection

    Friend Function SelectedValues(list As ListControl) As String()
        Return list.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToArray()
    End Function

    Friend Sub SelectValues(list As ListControl, values As IEnumerable(Of String))
        For Each item As ListItem In list.Items
            item.Selected = values IsNot Nothing AndAlso values.Contains(item.Value)
        Next
    End Sub

    Friend Sub SelectValue(list As ListControl, value As Object)
        If list.Items.FindByValue(CStr(value)) IsNot Nothing Then list.SelectedValue = CStr(value)
    End Sub

    Friend Sub BindSelectionMethods(list As ListControl, value As SolneZa.GameHosting.SDK.Objects.ServerSelectionMethod)
        list.DataSource = [Enum].GetNames(GetType(SolneZa.GameHosting.SDK.Objects.ServerSelectionMethod))
        list.DataBind()
        SelectValue(list, value.ToString())
    End Sub

    ''' <summary>An empty choice and then the custom mail templates (by their keys), in each list.</summary>
    Friend Sub AddMailTemplates(ParamArray lists As ListControl())
        Dim templates As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.CustomMailTemplate.GetCustomMailTemplates(1)
        For Each list As ListControl In lists
            list.Items.Add(New ListItem(String.Empty, String.Empty))
            For Each template As SolneZa.SDK.Objects.CustomMailTemplate In templates
                list.Items.Add(New ListItem(template.Name, template.UniqueKeyValue))
            Next
        Next
    End Sub

    Friend Function SelectionMethod(list As ListControl) As SolneZa.GameHosting.SDK.Objects.ServerSelectionMethod
        Return CType([Enum].Parse(GetType(SolneZa.GameHosting.SDK.Objects.ServerSelectionMethod), list.SelectedValue), SolneZa.GameHosting.SDK.Objects.ServerSelectionMethod)
    End Function

End Module
