' Builds part of the game details user control's tree: the files-folder row, a hidden block of
' file integrity verifier options, and the skip-executable and external download rows. Each
' builder creates one control, stores it in the matching field of the GameDetails base so the
' page's code can read and toggle it, applies the theme skin and fixed properties, and returns it
' to its parent builder. Container builders call their children in markup order and append them
' through IParserAccessor. Literal HTML fragments that open and close table rows and cells sit
' between those children, so the call order is what keeps the rendered table well formed.
Imports Web.GameHosting
Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails


#Region "Control Builders"


    ''' <summary>
    ''' Builds the folder-name text box. The field is assigned before any property is set, so the
    ''' base class field refers to this same instance for the rest of the request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFilesFolderName() As SolneZa.SDK.Web.UI.TextBox
Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxFilesFolderName = __BaseCtrl
        
        ' SkinID has to be set before ApplyStyleSheetSkin so that the "TextBox" named skin is the
        ' one applied. Properties assigned after the call override whatever the skin set.
        __BaseCtrl.SkinID = "TextBox"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "TextBoxFilesFolderName"
        ' Typed input is capped at 255 characters. Per the tooltip, an archive extension is left
        ' off, so a value such as "server" stands for either a folder named server or an archive
        ' like server.zip.
        __BaseCtrl.MaxLength = 255
        __BaseCtrl.ToolTip = "The name of the folder or zip/rar that contains the game files used for auto setup. This file or folder should be located in the server's 'Game Files Path' folder. If the file is compressed in zip, rar, tar, tar.gz or tar.bz2 format do not include the file extension in this field. This is detected automatically."
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 105346, 441, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Supplies the trailing newline and indentation placed after the text box inside the value
    ''' cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control715() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 105787, 26, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the value cell of the folder-name row: a td with class FieldValue that holds, in
    ''' order, the control from __BuildControl__control714, the text box, and the whitespace
    ''' literal. AddParsedSubObject appends, so the order of these calls is the render order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control713() As System.Web.UI.HtmlControls.HtmlTableCell
Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl1 As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl1.Attributes("class") = "FieldValue"
        
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl1
        Dim __ctrl0 As System.Web.UI.Control
        __ctrl0 = __BuildControl__control714
        __parser.AddParsedSubObject(__ctrl0)
        
        __ctrl0 = __BuildControlTextBoxFilesFolderName
        __parser.AddParsedSubObject(__ctrl0)
        
        __ctrl0 = __BuildControl__control715
        __parser.AddParsedSubObject(__ctrl0)
        
        __PageInspector_SetTraceData(__ctrl1, Nothing, 105293, 525, False)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Fills the row's cell collection with the cell from __BuildControl__control710 first and the
    ''' FieldValue cell second, which fixes their left-to-right order in the rendered row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control709(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell 
        __ctrl1 = __BuildControl__control710
        __ctrl.Add(__ctrl1)
        __ctrl1 = __BuildControl__control713
        __ctrl.Add(__ctrl1)
    End Sub


    ''' <summary>
    ''' Builds the folder-name table row. Because it has an ID and is stored in TRFilesFolderName,
    ''' code can hide both of its cells with a single Visible change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRFilesFolderName() As System.Web.UI.HtmlControls.HtmlTableRow
Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __BaseCtrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRFilesFolderName = __BaseCtrl
        
        __BaseCtrl.ID = "TRFilesFolderName"
        __BuildControl__control709(__BaseCtrl.Cells)
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 104973, 872, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Supplies the newline between the folder-name row and the integrity options placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control716() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf)
        __PageInspector_SetTraceData(__ctrl1, Nothing, 105845, 2, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Opens a new row with an empty FieldName cell, then opens a FieldValue cell. The enable
    ''' checkbox added next lands inside that open cell, and __BuildControl__control718 closes it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control717() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 105939, 184, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the checkbox that switches the integrity verifier on. Unlike the text boxes and
    ''' labels, no SkinID is set, so ApplyStyleSheetSkin uses the theme's default checkbox skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableFileIntegrity() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableFileIntegrity = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        ' With AutoPostBack on, ticking or unticking submits the form immediately, so server code
        ' can react before the user moves on to the method and timing options.
        __BaseCtrl.AutoPostBack = True
        __BaseCtrl.ID = "CheckBoxEnableFileIntegrity"
        __BaseCtrl.Text = "Enable file integrity verifier"
        __BaseCtrl.ToolTip = "Allows verification of the service's files. <b><a class='HyperLink' href='http://help.example/File_Integrity_Verifier' target='_blank'>For more information read this article</a></b>."
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 106123, 326, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the enable-checkbox row and opens the next row's FieldName cell, where the Verify
    ''' Method label is placed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control718() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 106449, 162, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelFileIntegrityVerifyMethod() As SolneZa.SDK.Web.UI.Label
Dim __ctrl As SolneZa.SDK.Web.UI.Label
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.Label()
        LabelFileIntegrityVerifyMethod = __BaseCtrl
        
        __BaseCtrl.SkinID = "Label"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "LabelFileIntegrityVerifyMethod"
        ' With view state off, the label's Text is rebuilt from these assignments on every
        ' request. Text changed in code must be set again on each postback, or it reverts to
        ' "Verify Method:".
        __BaseCtrl.EnableViewState=False
        __BaseCtrl.Text = "Verify Method:"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 106611, 149, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the label cell and opens the FieldValue cell. Both radio buttons are added into this
    ''' one cell, one after the other.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control719() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>                        " & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 106760, 134, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the CRC32 option of the verify-method choice.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonIntegrityCrc32() As SolneZa.SDK.Web.UI.RadioButton
Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonIntegrityCrc32 = __BaseCtrl
        
        __BaseCtrl.SkinID = "RadioButton"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "RadioButtonIntegrityCrc32"
        ' Both radio buttons share GroupName "IntegrityVerifyMethod". They render with the same
        ' name, so the browser lets only one of them be selected.
        __BaseCtrl.GroupName = "IntegrityVerifyMethod"
        __BaseCtrl.Text = "Compare CRC32 checksums"
        __BaseCtrl.ToolTip = "Verify the file's integrity by comparing their CRC32 checksums. This method is slower but more accurate."
        ' CRC32 starts selected and the file-size option does not, so a fresh form has exactly one
        ' method chosen.
        __BaseCtrl.Checked = True
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 106894, 288, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the file-size option. It has the same group and skin as the CRC32 button and is left
    ''' unchecked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonIntegrityFileSize() As SolneZa.SDK.Web.UI.RadioButton
Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonIntegrityFileSize = __BaseCtrl
        
        __BaseCtrl.SkinID = "RadioButton"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "RadioButtonIntegrityFileSize"
        __BaseCtrl.GroupName = "IntegrityVerifyMethod"
        __BaseCtrl.Text = "Compare file sizes"
        __BaseCtrl.ToolTip = "Verify the file's integrity by comparing their sizes. This method is faster but less accurate."
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 107212, 261, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the method row and opens a row whose name cell is empty, so the after-create checkbox
    ''' appears aligned under the value column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control720() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 107473, 242, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' No AutoPostBack is set, so this checkbox's state reaches the server only when the form is
    ''' submitted some other way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxIntegrityVerifyAfterCreate() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIntegrityVerifyAfterCreate = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "CheckBoxIntegrityVerifyAfterCreate"
        __BaseCtrl.Text = "Verify files after service is created"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 107715, 123, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Produces the same text as __BuildControl__control720. A separate instance is still needed
    ''' because a control can belong to only one parent collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control721() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 107838, 242, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the reinstall-verification checkbox. Like the after-create checkbox, it has the
    ''' default skin and no AutoPostBack.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxIntegrityVerifyAfterReinstall() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIntegrityVerifyAfterReinstall = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "CheckBoxIntegrityVerifyAfterReinstall"
        __BaseCtrl.Text = "Verify files after service is reinstalled"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 108080, 130, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Produces the same row break again, for the mod/map/update checkbox row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control722() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 108210, 242, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the last option inside the integrity block, for verifying files added by a mod, map
    ''' pack or update.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxIntegrityVerifyAfterModMapUpdate() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIntegrityVerifyAfterModMapUpdate = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "CheckBoxIntegrityVerifyAfterModMapUpdate"
        __BaseCtrl.Text = "Verify files installed by a mod, map pack or update"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 108452, 143, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the last cell and row inside the placeholder. Without it, the placeholder's markup
    ''' would end inside an open td.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control723() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        __PageInspector_SetTraceData(__ctrl1, Nothing, 108595, 60, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the container for the whole integrity options block. Every tr and td it contains
    ''' comes from literals, so hiding it removes complete rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderFileIntegrityOptions() As SolneZa.SDK.Web.UI.PlaceHolder
Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderFileIntegrityOptions = __BaseCtrl
        
        __BaseCtrl.ID = "PlaceHolderFileIntegrityOptions"
        ' While Visible is False, nothing inside is rendered, including the literal row tags. The
        ' children are still created and their fields assigned, so code can read and set them
        ' while the block is hidden.
        __BaseCtrl.Visible = False
        
        ' Children are added strictly in markup order. For example, __BuildControl__control717
        ' opens a row, the enable checkbox follows, and __BuildControl__control718 closes that row
        ' and opens the label cell. Moving any single call breaks the HTML nesting.
        Dim __parser As System.Web.UI.IParserAccessor = __BaseCtrl
        Dim __ctrl0 As System.Web.UI.Control
        __ctrl0 = __BuildControl__control717
        __parser.AddParsedSubObject(__ctrl0)
        
        ' The typed locals differ from __ctrl0 only in their declared type. Each one is still
        ' passed to AddParsedSubObject as a Control.
        Dim __var0 As SolneZa.SDK.Web.UI.CheckBox
        __var0 = __BuildControlCheckBoxEnableFileIntegrity
        __parser.AddParsedSubObject(__var0)
        
        __ctrl0 = __BuildControl__control718
        __parser.AddParsedSubObject(__ctrl0)
        
        Dim __var1 As SolneZa.SDK.Web.UI.Label
        __var1 = __BuildControlLabelFileIntegrityVerifyMethod
        __parser.AddParsedSubObject(__var1)
        
        __ctrl0 = __BuildControl__control719
        __parser.AddParsedSubObject(__ctrl0)
        
        Dim __var2 As SolneZa.SDK.Web.UI.RadioButton
        __var2 = __BuildControlRadioButtonIntegrityCrc32
        __parser.AddParsedSubObject(__var2)
        
        Dim __var3 As SolneZa.SDK.Web.UI.RadioButton
        __var3 = __BuildControlRadioButtonIntegrityFileSize
        __parser.AddParsedSubObject(__var3)
        
        __ctrl0 = __BuildControl__control720
        __parser.AddParsedSubObject(__ctrl0)
        
        Dim __var4 As SolneZa.SDK.Web.UI.CheckBox
        __var4 = __BuildControlCheckBoxIntegrityVerifyAfterCreate
        __parser.AddParsedSubObject(__var4)
        
        __ctrl0 = __BuildControl__control721
        __parser.AddParsedSubObject(__ctrl0)
        
        Dim __var5 As SolneZa.SDK.Web.UI.CheckBox
        __var5 = __BuildControlCheckBoxIntegrityVerifyAfterReinstall
        __parser.AddParsedSubObject(__var5)
        
        __ctrl0 = __BuildControl__control722
        __parser.AddParsedSubObject(__ctrl0)
        
        Dim __var6 As SolneZa.SDK.Web.UI.CheckBox
        __var6 = __BuildControlCheckBoxIntegrityVerifyAfterModMapUpdate
        __parser.AddParsedSubObject(__var6)
        
        __ctrl0 = __BuildControl__control723
        __parser.AddParsedSubObject(__ctrl0)
        
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 105847, 2833, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Opens the row for the skip-executable checkbox. This literal is built outside the
    ''' placeholder, so the row renders whether or not the integrity options are shown.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control724() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 108680, 184, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the option that lets the service be set up even when its executable is missing.
    ''' AutoPostBack submits the form on each change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSkipExeError() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSkipExeError = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.AutoPostBack = True
        __BaseCtrl.ID = "CheckBoxSkipExeError"
        __BaseCtrl.Text = "Don't fail if executable doesn't exist"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 108864, 130, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control725() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 108994, 242, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the external download switch. AutoPostBack posts back on change, so the page can
    ''' respond to the new state of the URL and save-name fields that follow.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableExternalDownload() As SolneZa.SDK.Web.UI.CheckBox
Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableExternalDownload = __BaseCtrl
        
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.AutoPostBack = True
        __BaseCtrl.ID = "CheckBoxEnableExternalDownload"
        __BaseCtrl.Text = "Enable external download"
        __BaseCtrl.ToolTip = "Download the game files from an external server if they don't exist locally."
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 109236, 213, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' A red warning about externally downloaded files follows the checkbox as static HTML, and the
    ''' row is closed here. Being a literal, the warning is not tied to the checkbox's state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control726() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                            <div class=""Validator""><span style=""color: Red; display: inline;"">Use at your own risk. SolneZa is not responsible for files downloaded from external servers.</span></div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        __PageInspector_SetTraceData(__ctrl1, Nothing, 109449, 261, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Opens the download URL row and its FieldName cell, where the label is placed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control727() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 109798, 104, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the "Download URL:" caption. View state is off, as with the other labels, so its text
    ''' is reset from this builder on each request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelExternalDownloadUrl() As SolneZa.SDK.Web.UI.Label
Dim __ctrl As SolneZa.SDK.Web.UI.Label
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadUrl = __BaseCtrl
        
        __BaseCtrl.SkinID = "Label"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "LabelExternalDownloadUrl"
        __BaseCtrl.EnableViewState=False
        __BaseCtrl.Text = "Download URL:"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 109902, 142, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the URL label cell and opens the FieldValue cell that receives the URL text box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control728() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 110044, 110, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the URL input. No MaxLength is set here, unlike the folder-name box, so this control
    ''' does not limit the length.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxExternalDownloadUrl() As SolneZa.SDK.Web.UI.TextBox
Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxExternalDownloadUrl = __BaseCtrl
        
        __BaseCtrl.SkinID = "TextBox"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "TextBoxExternalDownloadUrl"
        __BaseCtrl.ToolTip = "The URL to the file download."
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 110154, 145, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the URL row and opens the save-filename row's FieldName cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control729() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>                 " & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 110299, 179, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


    ''' <summary>
    ''' Builds the "Save Filename:" caption, with the same skin and view state settings as the other
    ''' labels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelExternalDownloadSaveName() As SolneZa.SDK.Web.UI.Label
Dim __ctrl As SolneZa.SDK.Web.UI.Label
        Dim __BaseCtrl As New SolneZa.SDK.Web.UI.Label()
        LabelExternalDownloadSaveName = __BaseCtrl
        
        __BaseCtrl.SkinID = "Label"
        __BaseCtrl.ApplyStyleSheetSkin(Page)
        __BaseCtrl.ID = "LabelExternalDownloadSaveName"
        __BaseCtrl.EnableViewState=False
        __BaseCtrl.Text = "Save Filename:"
        __PageInspector_SetTraceData(__BaseCtrl, Nothing, 110478, 148, False)
        __ctrl = __BaseCtrl
        Return __ctrl
    End Function


    ''' <summary>
    ''' Closes the save-filename label cell and opens its FieldValue cell, ready for the control
    ''' added after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control730() As System.Web.UI.LiteralControl
Dim __ctrl As System.Web.UI.LiteralControl
        Dim __ctrl1 As New System.Web.UI.LiteralControl("" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        __PageInspector_SetTraceData(__ctrl1, Nothing, 110626, 110, True)
        __ctrl = __ctrl1
        Return __ctrl
    End Function


#End Region

End Class
End Namespace
