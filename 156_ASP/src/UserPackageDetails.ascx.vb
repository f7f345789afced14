' Builds the fixed content of a user control that shows two checkboxes for limiting game-server
' and voice-server creation to assigned IPs, on top of an inherited class that holds the checkbox
' fields. FrameworkInitialize runs the base setup and then __BuildControlTree, which adds five
' children in page order: opening table markup, the game-server checkbox, markup between rows, the
' voice-server checkbox and closing markup. Each checkbox builder also stores its control in the
' matching inherited field, so code in the base class can read or set the checkboxes once the tree
' exists.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_userpackagedetails_ascx
        Inherits Global.Web.GameHosting.UserPackageDetails

        ''' <summary>
        ''' Shared, so it is set by the first instance constructed and stays True for every later
        ''' instance in the same application domain.
        ''' </summary>
        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Ties this instance to its .ascx location, which ASP.NET uses to resolve app-relative
            ' URLs inside the control.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/UserPackageDetails.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws an InvalidCastException if the current profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' False turns off automatic wiring of handlers by method name, so page events must
                ' be attached explicitly.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' Opens the table with a spacer row and leaves the first FieldValue cell open so the
            ' next checkbox renders inside it.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxUseIpsForGameServers() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            ' Assigning the inherited field here is what lets other code reach this checkbox by
            ' name.
            CheckBoxUseIpsForGameServers = checkBox
            ' Applies the page's stylesheet-theme skin first, so the ID, text and tooltip set
            ' below are not replaced by skin values.
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxUseIpsForGameServers"
            checkBox.Text = "Only use assigned IPs for game servers"
            checkBox.ToolTip = "Use the assigned IPs for creating game servers. The reseller will only be able to create game servers on the servers where he owns an IP."
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            ' Closes the game-server cell and row, then opens the next row's FieldValue cell for
            ' the voice-server checkbox.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxUseIpsForVoiceServers() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxUseIpsForVoiceServers = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxUseIpsForVoiceServers"
            checkBox.Text = "Only use assigned IPs for voice servers"
            checkBox.ToolTip = "Use the assigned IPs for creating voice servers. The reseller will only be able to create voice servers on the servers where he owns an IP."
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            ' Closes the last cell, row and the table opened by __BuildControl__control2; the
            ' three literals must stay balanced.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_userpackagedetails_ascx)
            Dim control2 As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim gameServersCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim control3 As System.Web.UI.LiteralControl
            Dim voiceServersCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim control4 As System.Web.UI.LiteralControl
            ' Adding children through IParserAccessor mirrors how parsed markup is attached; the
            ' call order below sets both child order and render order.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(control2)
            gameServersCheckBox = __BuildControlCheckBoxUseIpsForGameServers()
            parser.AddParsedSubObject(gameServersCheckBox)
            control3 = __BuildControl__control3()
            parser.AddParsedSubObject(control3)
            voiceServersCheckBox = __BuildControlCheckBoxUseIpsForVoiceServers()
            parser.AddParsedSubObject(voiceServersCheckBox)
            control4 = __BuildControl__control4()
            parser.AddParsedSubObject(control4)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs before the tree is built, so the checkboxes exist
            ' before any Init or Load handlers run.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
