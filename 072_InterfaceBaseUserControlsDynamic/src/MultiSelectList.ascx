<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.MultiSelectListFormItem" %>
<%@ Register src="Common/ItemSource.ascx" tagname="ItemSource" tagprefix="uc1" %>
    <tr>
        <td class="FieldName">
            <solneza:Label ID="LabelValueType" runat="server" SkinID="Label" EnableViewState="False" Text="Value Type:" />
        </td>
        <td class="FieldValue">
            <solneza:RadioButton ID="RadioButtonValueNormal" runat="server" SkinID="RadioButton" Text="Normal" Checked="True" GroupName="ValueType" />
            <solneza:RadioButton ID="RadioButtonValueNumericFlags" runat="server" SkinID="RadioButton" Text="Bit flags" GroupName="ValueType" ToolTip="Specify if the values will be treated as bit flags. The variable value will be the sum of all the selected values. Enabling this option requires all values to be numeric." />
            <solneza:RadioButton ID="RadioButtonValueStringFlags" runat="server" SkinID="RadioButton" Text="String flags" GroupName="ValueType" ToolTip="Specify if the values will be treated as string flags. The variable value will be a single line string with of all the selected values." />
        </td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <solneza:CheckBox ID="CheckBoxSortable" runat="server" SkinID="CheckBox" Text="Sortable" 
                ToolTip="Specify if the items can be sorted." /></td>
    </tr>
    <tr>
        <td class="FieldName">
            <solneza:Label ID="LabelJoinCharacters" runat="server" SkinID="Label" EnableViewState="False" 
                Text="Join Characters:" /></td>
        <td class="FieldValue">
            <solneza:TextBox ID="TextBoxJoinCharacters" 
                runat="server" Text=", " 
                ToolTip="Specify the characters used to join the selected values. This is only applied if 'Bit flag values' is disabled. To specify a new line use $[NewLine]. To specify a tab use $[Tab]. <b>Values on multiple lines can't be read back by the editor.</b>" /></td>
    </tr>
<uc1:ItemSource ID="ItemSource1" runat="server" showIndex="true" />
