' Builds a user control that holds one date-time picker and, before rendering it, writes client
' script with two functions named after the control's client ID that enable or disable the picker.
' FrameworkInitialize runs the base setup, then builds the tree: it creates the picker, clears its
' time view header, adds it as the only child and sets RenderContent as the render delegate.
' RenderContent relies on that picker being child zero.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_objectselection_datetime_ascx
        Inherits Global.Web.Base.DateTimePicker

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/DateTime.ascx"
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' Returning False turns off the name-based wiring of Page_ event handlers for this
                ' control.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildTimeView(ByVal timeView As Telerik.Web.UI.RadTimeView)
            timeView.HeaderText = ""
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDateTimePicker1() As SolneZa.SDK.Web.UI.DateTimePicker
            Dim picker As New SolneZa.SDK.Web.UI.DateTimePicker()
            DateTimePicker1 = picker
            ' The page's theme skin is applied while the picker is new, before its ID is set.
            picker.ApplyStyleSheetSkin(Me.Page)
            picker.ID = "DateTimePicker1"
            BuildTimeView(picker.TimeView)
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As interface_base_usercontrols_objectselection_datetime_ascx)
            Dim picker As SolneZa.SDK.Web.UI.DateTimePicker = BuildDateTimePicker1()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(picker)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderContent))
        End Sub

        Private Sub RenderContent(ByVal output As HtmlTextWriter, ByVal parameterContainer As Control)
            output.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & vbCrLf & vbCrLf & "function ")
            ' For a control whose ClientID is "ctl00_Sel", this yields the script functions
            ' ctl00_Sel_Enable and ctl00_Sel_Disable.
            output.Write(Me.ClientID)
            output.Write("_Enable()" & vbCrLf & "{" & vbCrLf & "    var picker = $find(""")
            ' The script finds the client-side picker with $find, so it must use the picker's
            ' rendered ClientID.
            output.Write(Me.DateTimePicker.ClientID)
            output.Write(""");" & vbCrLf &
                         "    picker.get_dateInput().enable();" & vbCrLf &
                         "    picker.get_popupButton().onclick = function (sender, e) { picker.togglePopup(); };" & vbCrLf &
                         "    picker.get_timePopupButton().onclick = function (sender, e) { picker.toggleTimePopup(); };" & vbCrLf &
                         "}" & vbCrLf & vbCrLf & "function ")
            output.Write(Me.ClientID)
            output.Write("_Disable()" & vbCrLf & "{" & vbCrLf & "    var picker = $find(""")
            output.Write(Me.DateTimePicker.ClientID)
            ' Disabling clears both popup buttons' onclick handlers, and enabling sets new toggle
            ' handlers, so the buttons do nothing while the picker is disabled.
            output.Write(""");" & vbCrLf &
                         "    picker.get_dateInput().disable();" & vbCrLf &
                         "    picker.get_popupButton().onclick = null;" & vbCrLf &
                         "    picker.get_timePopupButton().onclick = null;" & vbCrLf &
                         "}" & vbCrLf & vbCrLf & "</script>" & vbCrLf & vbCrLf)
            ' Child zero is the picker added in BuildControlTree, and it is rendered after the
            ' script.
            parameterContainer.Controls(0).RenderControl(output)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
