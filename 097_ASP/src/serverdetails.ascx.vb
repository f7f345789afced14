' Builds the server-control tree for the MySQL plugin settings and the default datacenter
' licensing fields of the server details control. Each builder that makes a Label, TextBox,
' NumericTextBox or PlaceHolder stores the new control in the class member of the same name, then
' sets its skin, ID, text and limits and returns it. The literal builders return fixed HTML
' fragments that open and close table rows and cells around those controls. Two placeholder
' builders call the other builders in a fixed sequence and add each result as a child, so the call
' order becomes the order of the rendered markup.
Imports System.Web.UI
Imports SolneZa.SDK.Web.UI

Namespace ASP
Partial Class interface_base_usercontrols_serverdetails_ascx
    Inherits Web.Base.ServerDetails

    ''' <summary>
    ''' Closes the value cell of the previous row, then opens a new row and its FieldName cell. The
    ''' database-limit label goes into that cell next, and its text ends up inside the markup this
    ''' fragment opens.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
                                          "                    </tr>" & vbCrLf & _
                                          "                    <tr>" & vbCrLf & _
                                          "                        <td class=""FieldName"">" & vbCrLf & _
                                          "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMySqlPluginDbLimit() As Label
        Dim newLabel As New Label
        ' Stores the label in the member first, so other code of the class can read or change this
        ' instance once the tree is built.
        LabelMySqlPluginDbLimit = newLabel
        ' SkinID has to be set before ApplyStyleSheetSkin, because that call uses it to pick which
        ' theme skin to apply. Properties set after the call, like ID and Text below, override
        ' anything the skin supplies.
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelMySqlPluginDbLimit"
        newLabel.Text = "Database Limit:"
        ' With view state off, the caption is not carried between requests. It still appears on
        ' every request because this builder sets Text each time the tree is built.
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    ''' <summary>
    ''' Closes the FieldName cell that holds the limit label and opens the FieldValue cell for the
    ''' numeric box, keeping the label and its input in the same row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
                                          "                        <td class=""FieldValue"">" & vbCrLf & _
                                          "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxMySqlPluginDbLimit() As NumericTextBox
        Dim newNumericTextBox As New NumericTextBox
        NumericTextBoxMySqlPluginDbLimit = newNumericTextBox
        ' The UInt skin is applied first, so the MinValue of 1.0 assigned afterwards takes
        ' precedence over any MinValue that skin sets.
        newNumericTextBox.SkinID = "NumericTextBoxUInt"
        newNumericTextBox.ApplyStyleSheetSkin(Page)
        newNumericTextBox.ID = "NumericTextBoxMySqlPluginDbLimit"
        newNumericTextBox.MinValue = 1.0
        newNumericTextBox.ToolTip = "The number of databases allowed per service."
        Return newNumericTextBox
    End Function

    ''' <summary>
    ''' Adds a non-breaking space between the numeric box and the "(global setting)" label. Without
    ''' it, the two would render with no gap between them.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;")
        Return literal
    End Function

    ''' <summary>
    ''' Gives this label its fixed text on every build. Other code of the class can change or hide
    ''' it through the Label4 member.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabel4() As Label
        Dim newLabel As New Label
        Label4 = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "Label4"
        newLabel.EnableViewState = False
        newLabel.Text = "(global setting)"
        Return newLabel
    End Function

    ''' <summary>
    ''' Closes the FieldValue cell and the row that the control78 fragment opened, which ends the
    ''' last row of the local plugin block.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
                                          "                    </tr>" & vbCrLf & _
                                          "                ")
        Return literal
    End Function

    ' Local MySQL plugin for servers
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderLocalMySQLPlugin() As PlaceHolder
        Dim newPlaceHolder As New PlaceHolder
        ' As with the field controls, the member is set before the children are added, so the
        ' class can switch this whole group on or off through one reference.
        PlaceHolderLocalMySQLPlugin = newPlaceHolder
        newPlaceHolder.ID = "PlaceHolderLocalMySQLPlugin"

        ' AddParsedSubObject appends each control as the next child of the placeholder. The calls
        ' must stay in this order, because the literal fragments hold the row and cell tags that
        ' wrap the labels and boxes between them.
        Dim parser As IParserAccessor = newPlaceHolder
        ' Each label/box pair is set off by literal fragments. For the limit row, control78 opens
        ' the row and name cell, the label fills it, control79 switches to the value cell, then
        ' the box, space and note follow, and control81 closes the cell and row.
        parser.AddParsedSubObject(__BuildControl__control70())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginServer())
        parser.AddParsedSubObject(__BuildControl__control71())
        parser.AddParsedSubObject(__BuildControlTextBoxMySqlPluginServer())
        parser.AddParsedSubObject(__BuildControl__control72())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginRoot())
        parser.AddParsedSubObject(__BuildControl__control73())
        parser.AddParsedSubObject(__BuildControlTextBoxMySqlPluginRoot())
        parser.AddParsedSubObject(__BuildControl__control74())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginPassword())
        parser.AddParsedSubObject(__BuildControl__control75())
        parser.AddParsedSubObject(__BuildControlTextBoxMySqlPluginPassword())
        parser.AddParsedSubObject(__BuildControl__control76())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginPhpMyAdmin())
        parser.AddParsedSubObject(__BuildControl__control77())
        parser.AddParsedSubObject(__BuildControlTextBoxPluginPhpMyAdmin())
        ' Starts the database-limit row. Moving any of the calls from here to control81 would
        ' leave unbalanced td or tr tags in the output.
        parser.AddParsedSubObject(__BuildControl__control78())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginDbLimit())
        parser.AddParsedSubObject(__BuildControl__control79())
        parser.AddParsedSubObject(__BuildControlNumericTextBoxMySqlPluginDbLimit())
        parser.AddParsedSubObject(__BuildControl__control80())
        parser.AddParsedSubObject(__BuildControlLabel4())
        parser.AddParsedSubObject(__BuildControl__control81())
        Return newPlaceHolder
    End Function

    ' Create the MySQL PLugin area
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderMySqlPlugin() As PlaceHolder
        Dim newPlaceHolder As New PlaceHolder
        ' Stores the outer placeholder in its member, so code elsewhere in the class can reach it
        ' to show or hide the whole MySQL block.
        PlaceHolderMySqlPlugin = newPlaceHolder
        newPlaceHolder.ID = "PlaceHolderMySqlPlugin"
        ' The block starts hidden, so it and everything added below it render nothing until
        ' something sets Visible to True on PlaceHolderMySqlPlugin.
        newPlaceHolder.Visible = False

        ' Adds the heading, the datacenter checkbox and the local plugin placeholder in that
        ' order. Because the local placeholder is nested here, hiding this outer one also hides
        ' the local fields.
        Dim parser As IParserAccessor = newPlaceHolder
        parser.AddParsedSubObject(__BuildControl__control67())
        parser.AddParsedSubObject(__BuildControlLabelMySqlPluginConfiguration())
        parser.AddParsedSubObject(__BuildControl__control68())
        parser.AddParsedSubObject(__BuildControlCheckBoxMySqlPluginUseDatacenter())
        parser.AddParsedSubObject(__BuildControl__control69())
        ' The nested placeholder is added last, so its fields render after the datacenter checkbox
        ' and its surrounding markup.
        parser.AddParsedSubObject(__BuildControlPlaceHolderLocalMySQLPlugin())
        Return newPlaceHolder
    End Function

    ''' <summary>
    ''' Returns only a line break and indentation, which sits between the surrounding markup blocks.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    ''' <summary>
    ''' Writes an empty spacer row spanning both columns, then opens a centered cell that also spans
    ''' both columns. The licensing heading label is meant to go into that cell.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & _
                                          "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td colspan=""2"" align=""center"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDatacenterLicenseConfiguration() As Label
        Dim newLabel As New Label
        LabelDatacenterLicenseConfiguration = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelDatacenterLicenseConfiguration"
        newLabel.EnableViewState = False
        newLabel.Text = "Default Datacenter Licensing Configuration"
        ' Bold is set after the skin is applied, so the heading stays bold even if the Label skin
        ' says otherwise.
        newLabel.Font.Bold = True
        Return newLabel
    End Function

    ''' <summary>
    ''' Closes the heading cell and row, then opens the first field row of the licensing block with
    ''' its FieldName cell.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""FieldName"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    ''' <summary>
    ''' Same pattern as the other caption labels: skin first, then a fixed caption, with view state
    ''' off because the caption is rebuilt on every request.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDCSyncUrl() As Label
        Dim newLabel As New Label
        LabelDCSyncUrl = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelDCSyncUrl"
        newLabel.Text = "Sync Url:"
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                    <td class=""FieldValue"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    ''' <summary>
    ''' Creates the sync URL input, capped at 255 characters through MaxLength. That is ten times
    ''' the 25-character cap on the server, user and password fields below.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxDCSyncUrl() As TextBox
        Dim newTextBox As New TextBox
        TextBoxDCSyncUrl = newTextBox
        newTextBox.SkinID = "TextBox"
        newTextBox.ApplyStyleSheetSkin(Page)
        newTextBox.ID = "TextBoxDCSyncUrl"
        newTextBox.MaxLength = 255
        newTextBox.ToolTip = "URL to fileserver.aspx used by datacenter clients to download the game configuration files."
        Return newTextBox
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""FieldName"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDCDownloadServer() As Label
        Dim newLabel As New Label
        LabelDCDownloadServer = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelDCDownloadServer"
        newLabel.Text = "Default Download Server:"
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control87() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                    <td class=""FieldValue"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxDCDownloadServer() As TextBox
        Dim newTextBox As New TextBox
        TextBoxDCDownloadServer = newTextBox
        newTextBox.SkinID = "TextBox"
        newTextBox.ApplyStyleSheetSkin(Page)
        newTextBox.ID = "TextBoxDCDownloadServer"
        ' A limit of 25 characters has to fit the whole server and port text the tooltip
        ' describes, so a longer host name cannot be typed in.
        newTextBox.MaxLength = 25
        newTextBox.ToolTip = "FTP and port used by datacenter clients to download the game files."
        Return newTextBox
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control88() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""FieldName"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDCDownloadUser() As Label
        Dim newLabel As New Label
        LabelDCDownloadUser = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelDCDownloadUser"
        newLabel.Text = "Default Download User:"
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control89() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                    <td class=""FieldValue"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    ''' <summary>
    ''' Creates the FTP user input, with the same 25-character cap and skin as the download server
    ''' box.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxDCDownloadUser() As TextBox
        Dim newTextBox As New TextBox
        TextBoxDCDownloadUser = newTextBox
        newTextBox.SkinID = "TextBox"
        newTextBox.ApplyStyleSheetSkin(Page)
        newTextBox.ID = "TextBoxDCDownloadUser"
        newTextBox.MaxLength = 25
        newTextBox.ToolTip = "FTP username used by datacenter clients to download the game configurations and files."
        Return newTextBox
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control90() As LiteralControl
        ' Opens the password row, whose name cell carries the extra Top class next to FieldName.
        ' Only this row of the licensing block uses that class.
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""FieldName Top"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDCDownloadPassword() As Label
        Dim newLabel As New Label
        LabelDCDownloadPassword = newLabel
        newLabel.SkinID = "Label"
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelDCDownloadPassword"
        newLabel.Text = "Default Download Password:"
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & _
                                          "                    <td class=""FieldValue"">" & vbCrLf & _
                                          "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxDCDownloadPassword() As TextBox
        Dim newTextBox As New TextBox
        TextBoxDCDownloadPassword = newTextBox
        newTextBox.SkinID = "TextBox"
        newTextBox.ApplyStyleSheetSkin(Page)
        newTextBox.ID = "TextBoxDCDownloadPassword"
        newTextBox.MaxLength = 25
        ' In Password mode the box masks input and does not write its Text back into the rendered
        ' page, so the field shows empty again after each postback.
        newTextBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        newTextBox.ToolTip = "FTP password used by datacenter clients to download the game configurations and files."
        Return newTextBox
    End Function

    ''' <summary>
    ''' Opens a div with the StaticValidator class and a 5px top padding, meant to sit inside the
    ''' password value cell under the box. control93 closes it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        <div class=""StaticValidator"" style=""padding-top:5px;"">")
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelInformation() As Label
        Dim newLabel As New Label
        LabelInformation = newLabel
        newLabel.ApplyStyleSheetSkin(Page)
        newLabel.ID = "LabelInformation"
        ' HtmlEncode is turned off, so the fixed text is written to the page as-is rather than
        ' encoded. The ">" characters in the menu path are output unchanged.
        newLabel.HtmlEncode = False
        newLabel.Text = "Go to System > About > Update License so new and current installations use this info."
        newLabel.EnableViewState = False
        Return newLabel
    End Function

    ''' <summary>
    ''' Closes the StaticValidator div opened by control92, along with the value cell and row around
    ''' it, then adds a closing spacer row spanning both columns.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & _
                                          "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "                <tr>" & vbCrLf & _
                                          "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & _
                                          "                    </td>" & vbCrLf & _
                                          "                </tr>" & vbCrLf & _
                                          "            ")
        Return literal
    End Function
End Class
End Namespace
