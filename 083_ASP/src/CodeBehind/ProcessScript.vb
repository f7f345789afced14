Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/ProcessScript.ascx (ASP.interface_base_usercontrols_processscript_ascx): a run-script step's
''' settings, handed to and from the task editor as the step's arguments: the automated script
''' (tblAutomatedScripts) and the values of its form, which the task scheduler's RunScript process
''' (229) hands to the script as variables.
''' </summary>
Public Class ProcessScript
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListScript As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents FormViewer1 As ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel

    ''' <summary>
    ''' The dynamic form source of a script's form: the table, with the script's id as source id.
    ''' </summary>
    Public Const FormSource As String = "tblAutomatedScripts"

    Private _values As New XmlField()

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then FillScripts()
        If ViewState("Arguments") IsNot Nothing Then _values = New XmlField(CStr(ViewState("Arguments")))
        ShowForm()
    End Sub

    Private Sub DropDownListScript_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListScript.SelectedIndexChanged
        _values = New XmlField()
        ShowForm()
    End Sub

    Protected Sub FillScripts()
        If DropDownListScript.Items.Count > 0 Then Return
        DropDownListScript.DataSource = DatabaseManager.CreateDatabaseManager().Execute("SELECT ScriptId, Name FROM tblAutomatedScripts ORDER BY Name")
        DropDownListScript.DataBind()
    End Sub

    ''' <summary>
    ''' Shows the selected script's form with the step's values.
    ''' </summary>
    Protected Sub ShowForm()
        Dim scriptId As String = DropDownListScript.SelectedValue
        FormViewer1.SetFormDataSource(New ObjectList(), CustomVariable.GetCustomVariables(FormSource, scriptId), _values, DynamicFormItem.GetDynamicFormItems(FormSource, scriptId, 0))
    End Sub

    Public Function GetArguments() As String
        _values.SetValue("ScriptId", CInt(DropDownListScript.SelectedValue))
        Return _values.ToString()
    End Function

    Public Sub SetArguments(arguments As String)
        _values = New XmlField(arguments)
        FillScripts()
        DropDownListScript.SelectedValue = CStr(_values.GetValue("ScriptId", DropDownListScript.SelectedValue))
        ViewState("Arguments") = arguments
        ShowForm()
    End Sub

End Class
