' Focus is skipped when disabled, and during an Ajax postback it is sent as a startup script keyed
' by ClientID instead of the base focus call.
Imports System.Web.UI

Namespace UI
    
    Public Class RadioButton
        Inherits System.Web.UI.WebControls.RadioButton
        
        Public Overrides Sub Focus()
            If Not Me.Enabled Then Return
            If Utility.IsAjaxPostBack() Then
                ScriptManager.RegisterStartupScript(Me.Page, Me.Page.[GetType](), Me.ClientID & "_focus", "document.getElementById('" & Me.ClientID & "').focus();", True)
            Else
                MyBase.Focus()
            End If
        End Sub
    End Class
    
End Namespace
