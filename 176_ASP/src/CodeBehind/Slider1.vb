Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Slider.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_slider_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Slider1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelSlider As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelSliderValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Slider1 As Telerik.Web.UI.RadSlider

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
