' Base class for user controls that are loaded at runtime, optionally inside a Telerik RadTab.
' Derived controls must implement ParentCallback to receive DynamicControlCallbackArgs.
' IsDynamicControl must be set before Load to take effect, and ParentTab must be assigned before
' SetTabDefaultButton(Button) is called.
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace UI

#Region " DynamicUserControl "
    Public MustInherit Class DynamicUserControl
        Inherits UserControl


        Public MustOverride Sub ParentCallback(sender As Object, e As DynamicControlCallbackArgs)

        Private _parentTab As RadTab = Nothing

        Private _dynamic As Boolean = False

        Public Property ParentTab As RadTab
            Get
                Return _parentTab
            End Get
            Set(value As RadTab)
                _parentTab = value
            End Set
        End Property

        Public Property IsDynamicControl As Boolean
            Get
                Return Me._dynamic
            End Get
            Set(ByVal value As Boolean)
                Me._dynamic = value
            End Set
        End Property

        Private Sub DynamicUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' Only controls flagged as dynamic pass their children to SolneZaPage.ParseControls,
            ' so IsDynamicControl must be set before Load.
            If Me.IsDynamicControl Then
                SolneZaPage.ParseControls(Me.Controls)
            End If
        End Sub

        Public Sub SetTabDefaultButton(bt As RadToolBarButton)
        End Sub

        ''' <summary>
        ''' Registers script on the tab's element so that pressing Enter (key code 13) clicks the
        ''' given button. When the tab is selected during an ajax postback, a second script also
        ''' clicks the button at startup. Both script keys derive from the tab's ClientID, so each
        ''' tab keeps one registration. Throws when ParentTab is Nothing.
        ''' </summary>
        Public Sub SetTabDefaultButton(bt As Button)
            If ParentTab Is Nothing Then
                Throw New Exception("ParentTab is not set. Use SetTabDefaultButton(tabControl, button)")
            End If
            Utility.AddClientScript(ParentTab.ClientID & "SetDefButton", "var btn = $find('" & ParentTab.ClientID & "').get_element(); if(btn != null){btn.unbind('keydown');btn.keypress(function(e){if(e.keyCode == 13) { $('#" & bt.ClientID & "')[0].click(); return false;}});}", True, True, True, True)
            If ParentTab.Selected And Utility.IsAjaxPostBack Then
                Utility.AddClientScript(ParentTab.ClientID & "SetDefButton2", "$('#" & bt.ClientID & "')[0].click();", True, True, True, True)
            End If
        End Sub
    End Class
#End Region
End Namespace
