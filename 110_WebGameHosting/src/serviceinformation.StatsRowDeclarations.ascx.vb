' Declares the fields of the ServiceInformation user control that hold its labels, table rows and
' cells, and meter divs. The builder methods assign the labels, rows and meter divs to these
' fields as they create them.
#Region "Imports"

Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.GameHosting.SDK
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Web
Imports System.Web.UI

#End Region 'Imports

Partial Class ServiceInformation
    Inherits SolneZa.SDK.Web.UI.UserControl


#Region "Declarations"

    ''' <summary>
    ''' Caption labels. The CPU, memory and bandwidth labels are assigned by their builders when the
    ''' control tree is built.
    ''' </summary>
    Protected LabelServerName As SolneZa.SDK.Web.UI.Label
    Protected LabelIpAddress As SolneZa.SDK.Web.UI.Label
    Protected LabelCurrentPlayers As SolneZa.SDK.Web.UI.Label
    Protected LabelCurrentCpu As SolneZa.SDK.Web.UI.Label
    Protected LabelCurrentMemory As SolneZa.SDK.Web.UI.Label
    Protected LabelCurrentBandwidth As SolneZa.SDK.Web.UI.Label

    ''' <summary>
    ''' Declared with Dim, so this field is private to ServiceInformation, unlike the Protected
    ''' fields around it.
    ''' </summary>
    Dim panelServiceInformation As SolneZa.SDK.Web.UI.Panel
    ''' <summary>
    ''' Each statistic has a row, a cell, and for the meters a Bar and a Text div. The rows and divs
    ''' are assigned by the builders, which match them by the same IDs.
    ''' </summary>
    Protected TRServerName As HtmlTableRow
    Protected TDServerName As HtmlTableCell
    Protected TRIpAddress As HtmlTableRow
    Protected TDIpAddress As HtmlTableCell
    Protected TRCurrentPlayers As HtmlTableRow
    Protected TDCurrentPlayers As HtmlTableCell
    ''' <summary>
    ''' The Bar and Text divs are siblings inside one "Meter" wrapper in the value cell of their
    ''' row.
    ''' </summary>
    Protected MeterPlayersBar As HtmlGenericControl
    Protected MeterPlayersText As HtmlGenericControl
    Protected TRCurrentCpu As HtmlTableRow
    Protected TDCurrentCpu As HtmlTableCell
    Protected MeterCpuBar As HtmlGenericControl
    Protected MeterCpuText As HtmlGenericControl
    Protected TRCurrentMemory As HtmlTableRow
    Protected TDCurrentMemory As HtmlTableCell
    Protected MeterMemoryBar As HtmlGenericControl
    Protected MeterMemoryText As HtmlGenericControl
    Protected TRCurrentBandwidth As HtmlTableRow
    Protected TDCurrentBandwidth As HtmlTableCell
    Protected MeterBandwidthBar As HtmlGenericControl
    Protected MeterBandwidthText As HtmlGenericControl

#End Region 'Declarations


#Region "ShowServerStats Functions"

#End Region 'ShowServerStats Functions


End Class
