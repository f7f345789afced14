' Builds the sub-directory permission section of a virtual file system user control. Each builder
' creates one control, and the panel builder puts the basic permission controls together in a
' fixed order. The CheckBox builders each create the control and store it in its matching field.
' They then set a skin ID, apply the page's style sheet skin, and set the ID, the caption and, for
' the skip options, a tooltip. The literal builders return fixed HTML and whitespace fragments,
' and the advanced fragments open a borderless table with two rows of four checkbox cells and a
' full-width row beneath them. Every builder passes its new control to
' __PageInspector_SetTraceData before returning it.
Imports System.Web.UI

Namespace ASP
Partial Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Global.Web.Base.VirtualFileSystem

#Region "Form Controls"
#Region "Basic Permissions"
    ''' <summary>
    ''' These four checkboxes appear inside the basic panel: read, write and delete, plus the basic
    ''' copy of the skip-listing-check option. Because they are declared WithEvents, each assignment
    ''' from a builder moves any Handles-declared event handlers onto the newly built instance.
    ''' </summary>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionRead, CheckBoxSubDirectoryPathPermissionWrite, CheckBoxSubDirectoryPathPermissionDelete, CheckBoxSkipSecOnDirListBasic As SolneZa.SDK.Web.UI.CheckBox
    ''' <summary>
    ''' This container holds the basic checkboxes, and it is filled by its builder, which adds the
    ''' children in display order.
    ''' </summary>
    Protected WithEvents PanelBasicSubDirectoryPathPermissions As SolneZa.SDK.Web.UI.Panel
#End Region

#Region "Advanced Permissions"
    ''' <summary>
    ''' This advanced checkbox is built as the first cell of the advanced table's first row.
    ''' </summary>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
#End Region
#End Region

#Region "Control Builders"
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over these builders by default, so stopping
    ''' inside them needs a breakpoint placed in the builder itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As LiteralControl
        ' This markup closes the current cell and row, then opens a new row with an empty
        ' FieldName cell and a FieldValue cell, and leaves indentation before the content that
        ' follows.
        Dim ctrl As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        ' The trace array pairs the control with Nothing, two integers and a flag. In this class,
        ' literal fragments always pass True and server controls pass False.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 28826, 298, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As LiteralControl
        ' The fragment holds only whitespace, and keeping it as a literal preserves the rendered
        ' indentation between tags.
        Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29192, 42, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As LiteralControl
        ' This leading whitespace is the first child added to the basic panel, ahead of the Read
        ' checkbox.
        Dim ctrl As New LiteralControl(vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29311, 46, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionRead() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        ' The field is assigned before any property is set. That way, handlers wired through
        ' WithEvents bind to this instance, and code that reads the field sees the same object the
        ' panel holds.
        CheckBoxSubDirectoryPathPermissionRead = ctrl
        ' SkinID must be set before ApplyStyleSheetSkin because the skin lookup uses it. If it
        ' were set afterwards, the skin applied would be the default one rather than the
        ' "CheckBox" skin.
        ctrl.SkinID = "CheckBox"
        ' Style sheet skin values are applied first, so the ID and Text set below override
        ' anything the theme supplies for those properties.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' Server code and postback state find this checkbox by its ID, so renaming it breaks any
        ' lookup by this string.
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionRead"
        ctrl.Text = "Read"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29357, 161, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control115() As LiteralControl
        ' This whitespace separates the Read and Write checkboxes inside the panel.
        Dim ctrl As New LiteralControl(vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29518, 46, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionWrite() As SolneZa.SDK.Web.UI.CheckBox
        ' The construction order is the same as in the Read builder: field, skin ID, skin, then ID
        ' and caption.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionWrite = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionWrite"
        ctrl.Text = "Write"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29564, 163, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As LiteralControl
        ' This whitespace separates the Write and Delete checkboxes inside the panel.
        Dim ctrl As New LiteralControl(vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29727, 46, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionDelete() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionDelete = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionDelete"
        ctrl.Text = "Delete"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29773, 165, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As LiteralControl
        ' The line break after Delete puts the skip-listing option on its own line beneath the
        ' three basic checkboxes.
        Dim ctrl As New LiteralControl(vbCrLf & "                                            <br/>" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29938, 97, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSkipSecOnDirListBasic() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSkipSecOnDirListBasic = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The basic and advanced skip options share a caption and tooltip but have different IDs,
        ' so each section has its own independent checkbox.
        ctrl.ID = "CheckBoxSkipSecOnDirListBasic"
        ctrl.Text = "Skip security check on directory listing"
        ' Only the two skip options carry a tooltip; every other checkbox here relies on its
        ' caption alone.
        ctrl.ToolTip = "Use this option if the folder contains lots of files and security check on each file causes a timeout. Security is still enforced if the user tries to manipulate the sub file or folder."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30035, 385, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As LiteralControl
        ' This trailing whitespace ends the panel's contents after the skip option.
        Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30420, 42, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelBasicSubDirectoryPathPermissions() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelBasicSubDirectoryPathPermissions = ctrl
        ' No SkinID is set on the panel, so ApplyStyleSheetSkin applies only the default Panel
        ' skin of the page's style sheet theme, if one exists.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelBasicSubDirectoryPathPermissions"
        Dim leadingLiteral As LiteralControl = __BuildControl__control114()
        ' Children are added through IParserAccessor, which appends each one to the panel's
        ' Controls collection. The call order is therefore the render order: leading whitespace,
        ' Read, Write, Delete, a line break, the skip option, then trailing whitespace.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionRead())
        parser.AddParsedSubObject(__BuildControl__control115())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionWrite())
        parser.AddParsedSubObject(__BuildControl__control116())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionDelete())
        parser.AddParsedSubObject(__BuildControl__control117())
        parser.AddParsedSubObject(__BuildControlCheckBoxSkipSecOnDirListBasic())
        parser.AddParsedSubObject(__BuildControl__control118())
        ' The panel is traced only after all nine of its children are attached.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29234, 1247, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30481, 42, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As LiteralControl
        ' This fragment opens a table with zero padding, spacing and border, then the first row
        ' and its first cell, where the Read files checkbox goes.
        Dim ctrl As New LiteralControl(vbCrLf & "                                            <table cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30664, 266, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionReadFiles() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        ' The construction order matches the basic builders: field first, then skin ID, skin, ID
        ' and caption.
        CheckBoxSubDirectoryPathPermissionReadFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionReadFiles"
        ctrl.Text = "Read files"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30930, 184, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As LiteralControl
        ' This fragment closes the Read files cell and opens the next cell in the same row, so the
        ' file checkboxes sit side by side.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31114, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionWriteFiles() As SolneZa.SDK.Web.UI.CheckBox
        ' Write files fills the second column of the first row.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionWriteFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionWriteFiles"
        ctrl.Text = "Write files"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31289, 186, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As LiteralControl
        ' This is the second cell boundary of the first row. The three identical separators give
        ' Read, Write, Rename and Delete files one cell each, four columns in all.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31475, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionRenameFiles() As SolneZa.SDK.Web.UI.CheckBox
        ' Rename files fills the third column of the first row.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionRenameFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionRenameFiles"
        ctrl.Text = "Rename files"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31650, 188, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31838, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionDeleteFiles() As SolneZa.SDK.Web.UI.CheckBox
        ' Delete files fills the fourth and last column of the first row.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionDeleteFiles = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionDeleteFiles"
        ctrl.Text = "Delete files"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32013, 188, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As LiteralControl
        ' This fragment ends the file row and starts a second row, whose four cells line up under
        ' the four file columns above.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32201, 284, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionListDirectories() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        ' List directories opens the second row, in the column under Read files.
        CheckBoxSubDirectoryPathPermissionListDirectories = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionListDirectories"
        ctrl.Text = "List directories"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32485, 196, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control125() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32681, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionCreateDirectories() As SolneZa.SDK.Web.UI.CheckBox
        ' Create directories sits in the second column, under Write files.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionCreateDirectories = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionCreateDirectories"
        ctrl.Text = "Create directories"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32856, 200, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33056, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionRenameDirectories() As SolneZa.SDK.Web.UI.CheckBox
        ' Rename directories sits in the third column, under Rename files.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionRenameDirectories = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionRenameDirectories"
        ctrl.Text = "Rename directories"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33231, 200, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33431, 175, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubDirectoryPathPermissionDeleteDirectories() As SolneZa.SDK.Web.UI.CheckBox
        ' Delete directories is the last directory checkbox, in the fourth column under Delete
        ' files.
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubDirectoryPathPermissionDeleteDirectories = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSubDirectoryPathPermissionDeleteDirectories"
        ctrl.Text = "Delete directories"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33606, 200, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As LiteralControl
        ' This fragment starts a third row with a single cell spanning four columns, so the
        ' advanced skip option stretches under both four-column rows.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td colspan=""4"">" & vbCrLf & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33806, 296, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSkipSecOnDirListAdv() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        ' This is a separate instance from CheckBoxSkipSecOnDirListBasic, so checking one does not
        ' change the other.
        CheckBoxSkipSecOnDirListAdv = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSkipSecOnDirListAdv"
        ctrl.Text = "Skip security check on directory listing"
        ctrl.ToolTip = "Use this option if the folder contains lots of files and security check on each file causes a timeout. Security is still enforced if the user tries to manipulate the sub file or folder."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34102, 394, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As LiteralControl
        ' This fragment closes the spanning cell, the last row and the table opened by
        ' __BuildControl__control120, then leaves indentation after the table.
        Dim ctrl As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34496, 210, True})
        Return ctrl
    End Function
#End Region

End Class
End Namespace
