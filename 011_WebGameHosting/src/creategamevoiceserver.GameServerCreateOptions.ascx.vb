' Holds protected WithEvents references to the option controls of the create-server form, grouped
' by form row. The derived class below creates each control and assigns it to its field, so each
' reference is Nothing until that building runs, and assigning a WithEvents field attaches any
' Handles clauses declared on it.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Web.UI
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.VirtualFiles
Imports SolneZa.SDK

Partial Class CreateGameVoiceServer1

#Region "Create Server Controls"
    Protected WithEvents PlaceHolderCreateGameServerSettings As SolneZa.SDK.Web.UI.PlaceHolder
#End Region

#Region "Branded"

    ''' <summary>
    ''' The row is built with Visible set to False, so the branded option shows only if code sets
    ''' this row visible.
    ''' </summary>
    Protected WithEvents TRGameServerBranded As System.Web.UI.HtmlControls.HtmlTableRow

    Protected WithEvents CheckBoxGameServerBranded As SolneZa.SDK.Web.UI.CheckBox

#End Region

#Region "Billing Id"

    Protected WithEvents TRGameServerBillingId As System.Web.UI.HtmlControls.HtmlTableRow

    Protected WithEvents LabelGameServerBillingId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameServerBillingId As SolneZa.SDK.Web.UI.TextBox

#End Region

#Region "Create Using"

    Protected WithEvents TRCreateGameServerUsing As System.Web.UI.HtmlControls.HtmlTableRow

    Protected WithEvents LabelCreateGameServerUsing As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonGameServerDefaultValues As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGameServerConfigEditor As SolneZa.SDK.Web.UI.RadioButton

#End Region

#Region "Start on creation"

    Protected WithEvents CheckBoxStartGameServerAfterCreation As SolneZa.SDK.Web.UI.CheckBox

#End Region

End Class
