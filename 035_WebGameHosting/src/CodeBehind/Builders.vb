Namespace ASP

    ''' <summary>
    ''' Builder methods of interface_gamehosting_usercontrols_gamedetails_ascx that its other parts call and that the source lacks:
    ''' each builds its control with its ID (and the caption where the markup gives one); literal
    ''' pieces are line breaks; the containers hold the pieces that nothing else places.
    ''' </summary>
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxOnlyUseDefaultPorts() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxOnlyUseDefaultPorts = ctrl
            ctrl.SkinID = "Check"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxOnlyUseDefaultPorts"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSupportsIpv6() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxSupportsIpv6 = ctrl
            ctrl.SkinID = "Check"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxSupportsIpv6"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListUniquePorts() As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListUniquePorts = ctrl
            ctrl.SkinID = "Drop"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListUniquePorts"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort1() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelCustomPort1 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomPort1"
            ctrl.Text = "Custom Port 1:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelGamePort() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelGamePort = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGamePort"
            ctrl.Text = "Game Port:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelQueryPort() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelQueryPort = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelQueryPort"
            ctrl.Text = "Query Port:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRconPort() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelRconPort = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRconPort"
            ctrl.Text = "RCon Port:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelUniquePorts() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelUniquePorts = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelUniquePorts"
            ctrl.Text = "Unique Ports:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelUseForceBindIp() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelUseForceBindIp = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelUseForceBindIp"
            ctrl.Text = "Use ForceBindIP:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxGamePort() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxGamePort = ctrl
            ctrl.SkinID = "Numeric"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxGamePort"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxQueryPort() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxQueryPort = ctrl
            ctrl.SkinID = "Numeric"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxQueryPort"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxRConPort() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxRConPort = ctrl
            ctrl.SkinID = "Numeric"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxRConPort"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As Global.Telerik.Web.UI.RadScriptBlock = New Global.Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripGameDetails() As Telerik.Web.UI.RadTabStrip
            Dim ctrl As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
            Me.RadTabStripGameDetails = ctrl
            ctrl.ID = "RadTabStripGameDetails"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonForceBindIPDisabled() As SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonForceBindIPDisabled = ctrl
            ctrl.SkinID = "Radio"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonForceBindIPDisabled"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonForceBindIPEnabled32() As SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonForceBindIPEnabled32 = ctrl
            ctrl.SkinID = "Radio"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonForceBindIPEnabled32"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonForceBindIPEnabled64() As SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonForceBindIPEnabled64 = ctrl
            ctrl.SkinID = "Radio"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonForceBindIPEnabled64"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
            Me.TabToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxGamePortComments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxGamePortComments = ctrl
            ctrl.SkinID = "Text"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxGamePortComments"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxQueryPortComments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxQueryPortComments = ctrl
            ctrl.SkinID = "Text"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxQueryPortComments"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRConPortComments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRConPortComments = ctrl
            ctrl.SkinID = "Text"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRConPortComments"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control745() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control746() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control747() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control748() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control749() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control750() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control751() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control752() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control753() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control754() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control755() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control756() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control757() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control758() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control759() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control760() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control761() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function
    End Class
End Namespace
