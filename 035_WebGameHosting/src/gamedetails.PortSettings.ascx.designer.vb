Partial Public Class GameDetails

    '''<summary>
    '''CheckBoxOnlyUseDefaultPorts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxOnlyUseDefaultPorts As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxSupportsIpv6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSupportsIpv6 As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''LabelUseForceBindIp control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelUseForceBindIp As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''RadioButtonForceBindIPDisabled control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonForceBindIPDisabled As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''RadioButtonForceBindIPEnabled32 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonForceBindIPEnabled32 As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''RadioButtonForceBindIPEnabled64 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonForceBindIPEnabled64 As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''LabelUniquePorts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelUniquePorts As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''DropDownListUniquePorts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListUniquePorts As Global.SolneZa.SDK.Web.UI.DropDownList

    '''<summary>
    '''LabelGamePort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelGamePort As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''NumericTextBoxGamePort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NumericTextBoxGamePort As Global.SolneZa.SDK.Web.UI.NumericTextBox

    '''<summary>
    '''TextBoxGamePortComments control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxGamePortComments As Global.SolneZa.SDK.Web.UI.TextBox

    '''<summary>
    '''LabelQueryPort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelQueryPort As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''NumericTextBoxQueryPort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NumericTextBoxQueryPort As Global.SolneZa.SDK.Web.UI.NumericTextBox

    '''<summary>
    '''TextBoxQueryPortComments control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxQueryPortComments As Global.SolneZa.SDK.Web.UI.TextBox

    '''<summary>
    '''LabelRconPort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRconPort As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''NumericTextBoxRConPort control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NumericTextBoxRConPort As Global.SolneZa.SDK.Web.UI.NumericTextBox

    '''<summary>
    '''TextBoxRConPortComments control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxRConPortComments As Global.SolneZa.SDK.Web.UI.TextBox

    '''<summary>
    '''LabelCustomPort1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelCustomPort1 As Global.SolneZa.SDK.Web.UI.Label

End Class
