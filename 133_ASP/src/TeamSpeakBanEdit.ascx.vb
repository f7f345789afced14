' Builds the edit form for one ban entry: a two-column table with a masked IP address input, a
' numeric minutes input, and Save, Delete and Cancel buttons. FrameworkInitialize runs
' BuildControlTree, which appends HTML fragments and server controls to this control in a fixed
' order. The HTML fragments open and close table rows and cells across calls, so they only form a
' valid table in that order. Each control builder also stores its control in a field inherited
' from the base class, so base-class code can reach the inputs and buttons.
Imports System.Web.UI
Imports SolneZa.SDK.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_grid_teamspeakbanedit_ascx
        Inherits Global.Web.GameHosting.TeamSpeakBanEdit

        Public Sub New()
            ' Records the app-relative path of the markup this control stands for; the framework
            ' uses it to resolve paths relative to the control.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/Grid/TeamSpeakBanEdit.ascx"
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the current profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' Returning False stops the framework from wiring handlers such as Page_Load by
                ' name. Handlers must be attached explicitly.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' The cast throws if the running application object is not a global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        Private Function BuildLiteralTableStart() As LiteralControl
            ' Leaves the table, its first row and the name cell open. The fragments that follow
            ' close them.
            Dim literal As New LiteralControl(vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        Private Function BuildControlLabelIpAddress() As Label
            Dim control As New Label()
            ' The field is set before anything else, so it refers to this instance as soon as the
            ' builder runs.
            LabelIpAddress = control
            control.SkinID = "Label"
            ' The skin is applied before ID and Text are set. Those explicit values then override
            ' any matching values in the "Label" skin.
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelIpAddress"
            control.EnableViewState = False
            control.Text = "IP Address:"
            Return control
        End Function

        Private Function BuildLiteralIpAddressValue() As LiteralControl
            ' Closes the name cell and opens the value cell of the same row.
            Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        Private Function BuildControlTextBoxIpAddress() As MaskedTextBox
            Dim control As New MaskedTextBox()
            TextBoxIpAddress = control
            control.SkinID = "MaskedTextBox"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "TextBoxIpAddress"
            ' The mask has four octets, each limited to 0..255. The initial Text is twelve digits,
            ' three per octet with no dots, and TextWithLiterals shows the same zeros with the
            ' dots added.
            control.Mask = "<0..255>.<0..255>.<0..255>.<0..255>"
            control.DefaultFocus = True
            control.InvalidStyleDuration = 100
            control.Text = "000000000000"
            control.TextWithLiterals = "000.000.000.000"
            control.Width = New System.Web.UI.WebControls.Unit(125.0, System.Web.UI.WebControls.UnitType.Pixel)
            control.ToolTip = "The IP you want to ban."
            Return control
        End Function

        Private Function BuildLiteralBanMinutesRow() As LiteralControl
            ' Ends the IP row and opens the name cell of the ban-minutes row.
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Return literal
        End Function

        Private Function BuildControlLabelBanMinutes() As Label
            Dim control As New Label()
            LabelBanMinutes = control
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelBanMinutes"
            control.EnableViewState = False
            control.Text = "Ban Minutes:"
            Return control
        End Function

        Private Function BuildLiteralBanMinutesValue() As LiteralControl
            Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Return literal
        End Function

        Private Function BuildControlNumericTextBoxIpBanTime() As NumericTextBox
            Dim control As New NumericTextBox()
            NumericTextBoxIpBanTime = control
            ' The "NumericTextBoxUInt" skin supplies the input's look. No value limits are set in
            ' this method.
            control.SkinID = "NumericTextBoxUInt"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "NumericTextBoxIpBanTime"
            control.ToolTip = "Enter the number of minutes for a temporary ban. Enter 0 for a permanent ban."
            Return control
        End Function

        Private Function BuildLiteralButtonsRow() As LiteralControl
            ' Ends the minutes row and opens one centered cell spanning both columns for the three
            ' buttons.
            Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>    " & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
            Return literal
        End Function

        Private Function BuildControlButtonSave() As Button
            Dim control As New Button()
            ButtonSave = control
            control.SkinID = "SaveButton"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "ButtonSave"
            control.Text = "Save"
            ' Clicking the button raises a Command event with this name, which bubbles to parent
            ' controls. The containing grid decides how to act on "PerformInsert"; Delete and
            ' Cancel work the same way.
            control.CommandName = "PerformInsert"
            Return control
        End Function

        Private Function BuildLiteralAfterSave() As LiteralControl
            ' Whitespace between Save and Delete, so the rendered buttons are separated by a
            ' space.
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Return literal
        End Function

        Private Function BuildControlButtonDelete() As Button
            Dim control As New Button()
            ButtonDelete = control
            control.SkinID = "DeleteButton"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "ButtonDelete"
            control.Text = "Delete"
            control.CommandName = "Delete"
            Return control
        End Function

        Private Function BuildLiteralAfterDelete() As LiteralControl
            ' Same separator, placed between Delete and Cancel.
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Return literal
        End Function

        Private Function BuildControlButtonCancel() As Button
            Dim control As New Button()
            ButtonCancel = control
            control.SkinID = "CancelButton"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "ButtonCancel"
            control.Text = "Cancel"
            control.CommandName = "Cancel"
            Return control
        End Function

        Private Function BuildLiteralTableEnd() As LiteralControl
            ' Closes the button cell and row, then the table opened by BuildLiteralTableStart.
            Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Return literal
        End Function

        Private Sub BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_grid_teamspeakbanedit_ascx)
            ' AddParsedSubObject appends each object to this control's Controls collection in call
            ' order. That order is also the render order, so moving a call would break the table
            ' markup.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildLiteralTableStart())
            parser.AddParsedSubObject(BuildControlLabelIpAddress())
            parser.AddParsedSubObject(BuildLiteralIpAddressValue())
            parser.AddParsedSubObject(BuildControlTextBoxIpAddress())
            parser.AddParsedSubObject(BuildLiteralBanMinutesRow())
            parser.AddParsedSubObject(BuildControlLabelBanMinutes())
            parser.AddParsedSubObject(BuildLiteralBanMinutesValue())
            parser.AddParsedSubObject(BuildControlNumericTextBoxIpBanTime())
            parser.AddParsedSubObject(BuildLiteralButtonsRow())
            parser.AddParsedSubObject(BuildControlButtonSave())
            parser.AddParsedSubObject(BuildLiteralAfterSave())
            parser.AddParsedSubObject(BuildControlButtonDelete())
            parser.AddParsedSubObject(BuildLiteralAfterDelete())
            parser.AddParsedSubObject(BuildControlButtonCancel())
            parser.AddParsedSubObject(BuildLiteralTableEnd())
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first. The control tree is then built, so the child
            ' controls and their fields exist before Init and later events reach them.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
