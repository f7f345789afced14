' Renders one table row for a drop-down field: an optional cell holding a selection check box, a
' label cell, and a value cell holding the drop-down list. FrameworkInitialize builds the child
' controls once, in a fixed order, and stores each in a member field so other code can reach it.
' Two render delegates then write the row markup by hand. They pick children by position, so the
' order in which children are added must match the indexes used in rendering.
Imports SolneZa.SDK.Web.UI


Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope>
Partial Public Class interface_base_usercontrols_dynamicforms_formviewer_combobox_ascx
    Inherits Web.Base.ComboBox

    ''' <summary>
    ''' Shared by all instances, so only the first construction in the app domain switches it to
    ''' True.
    ''' </summary>
    Private Shared __initialized As Boolean

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
        ' Sets the path this control reports as its location in the application.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/ComboBox.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlCheckBoxSelected() As CheckBox
        Dim selectedBox As New CheckBox()
        ' Stores the check box in the member field so code outside this builder can read its
        ' checked state.
        CheckBoxSelected = selectedBox
        selectedBox.SkinID = "CheckBox"
        ' Applies the page theme's skin named by SkinID.
        selectedBox.ApplyStyleSheetSkin(Me.Page)
        selectedBox.ID = "CheckBoxSelected"
        Return selectedBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlTDSelected() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDSelected = cell
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        ' The cell's children are added as whitespace, check box, whitespace, which makes the
        ' check box the second child (index 1).
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim selectedBox As CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        selectedBox = __BuildControlCheckBoxSelected()
        parser.AddParsedSubObject(selectedBox)
        trailingLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelComboBox() As Label
        Dim comboLabel As New Label()
        LabelComboBox = comboLabel
        comboLabel.SkinID = "Label"
        comboLabel.ApplyStyleSheetSkin(Me.Page)
        comboLabel.ID = "LabelComboBox"
        Return comboLabel
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlTDLabel() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDLabel = cell
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ID = "TDLabel"
        Dim comboLabel As Label = __BuildControlLabelComboBox()
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(comboLabel)
        ' Replaces the cell's default rendering so the label is wrapped in a label element.
        cell.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __RenderTDLabel))
        Return cell
    End Function

    Private Sub __RenderTDLabel(__w As Global.System.Web.UI.HtmlTextWriter, parameterContainer As Global.System.Web.UI.Control)
        __w.Write(vbCrLf & "            <label for=""")
        ' Links the label element to the drop-down's client id. DropDownList1 is built after this
        ' cell, but rendering happens later, so the field is set by then.
        __w.Write(DropDownList1.ClientID)
        __w.Write(""">")
        ' The Label is the only child added in __BuildControlTDLabel, so it is index 0.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("</label>" & vbCrLf & "        ")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlDropDownList1() As DropDownList
        Dim dropDown As New DropDownList()
        DropDownList1 = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownList1"
        Return dropDown
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlTree(__ctrl As interface_base_usercontrols_dynamicforms_formviewer_combobox_ascx)
        Dim selectedCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControlTDSelected()
        Dim labelCell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim dropDown As DropDownList
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The add order fixes the indexes that __Render__control1 reads: 0 is the selection cell,
        ' 1 is the label cell, 2 is the drop-down.
        parser.AddParsedSubObject(selectedCell)
        labelCell = __BuildControlTDLabel()
        parser.AddParsedSubObject(labelCell)
        dropDown = __BuildControlDropDownList1()
        parser.AddParsedSubObject(dropDown)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(__w As Global.System.Web.UI.HtmlTextWriter, parameterContainer As Global.System.Web.UI.Control)
        ' When CanDisplay is False nothing is written, not even the tr element, so the field takes
        ' up no row.
        If Me.CanDisplay Then
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            ' Setting EnableSelection to True yields three td cells in the row; False yields two,
            ' because the selection cell is skipped.
            If Me.EnableSelection Then
                parameterContainer.Controls(0).RenderControl(__w)
                __w.Write(vbCrLf & "        ")
            End If
            parameterContainer.Controls(1).RenderControl(__w)
            ' The value cell is written as literal markup rather than built as a control, so it
            ' has no server-side object.
            __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first, and then the child tree is built so the children exist
        ' before later page lifecycle stages.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class

End Namespace
