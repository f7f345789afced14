                    <tr>
                        <td colspan="2">
                            <SolneZa:CheckBox ID="CheckBoxOnlyUseDefaultPorts" runat="server" SkinID="CheckBox" Text="Only use the default ports" ToolTip="Enable if the game server should only use the default ports. Some game servers have no way of changing the default ports." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZa:CheckBox ID="CheckBoxSupportsIpv6" runat="server" SkinID="CheckBox" Text="Supports IPv6" ToolTip="Enable if the game supports IPv6 and you want it to use IPv6 if available." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelUseForceBindIp" SkinID="Label" Text="Use ForceBindIP:" EnableViewState="false" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:RadioButton ID="RadioButtonForceBindIPDisabled" runat="server" Text="Disabled" GroupName="ForceBindIP" Checked="true" ToolTip="Useful if the game doesn't support binding to a specific IP (Only supported on Windows). <a href='https://r1ch.net/projects/forcebindip' target='_blank'>https://r1ch.net/projects/forcebindip</a>" />
                            <SolneZa:RadioButton ID="RadioButtonForceBindIPEnabled32" runat="server" Text="Enabled (32bit)" GroupName="ForceBindIP" ToolTip="Useful if the game doesn't support binding to a specific IP (Only supported on Windows). <a href='https://r1ch.net/projects/forcebindip' target='_blank'>https://r1ch.net/projects/forcebindip</a>" />
                            <SolneZa:RadioButton ID="RadioButtonForceBindIPEnabled64" runat="server" Text="Enabled (64bit)" GroupName="ForceBindIP" ToolTip="Useful if the game doesn't support binding to a specific IP (Only supported on Windows). <a href='https://r1ch.net/projects/forcebindip' target='_blank'>https://r1ch.net/projects/forcebindip</a>" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelUniquePorts" SkinID="Label" Text="Unique Ports:" EnableViewState="false" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:DropDownList runat="server" ID="DropDownListUniquePorts" SkinID="DropDownList" EnumAssembly="SolneZa.GameHosting.SDK" EnumType="SolneZa.GameHosting.SDK.Resources.Objects.UniquePorts" ToolTip="Specify how the ports are assigned.<p><b>Server IP:</b> This is the default setting. The ports are unique for each server IP.</p><p><b>Datacenter:</b> The ports assigned are unique for the datacenter. Useful if you have more than one server behind the same hardware firewall.</p><p><b>Global:</b> The assigned ports are unique across all servers in every datacenter.</p>" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelGamePort" SkinID="Label" Text="Game Port:" EnableViewState="false" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:NumericTextBox ID="NumericTextBoxGamePort" runat="server" SkinID="NumericTextBoxUInt" EmptyMessage="0" ToolTip="The default game port used by the game server." /> <SolneZa:TextBox ID="TextBoxGamePortComments" runat="server" placeholder="Comments" WrapperCssClass="riSingle RadInput RadInput_Default MarginRight30" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelQueryPort" SkinID="Label" Text="Query Port:" EnableViewState="false" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:NumericTextBox ID="NumericTextBoxQueryPort" runat="server" SkinID="NumericTextBoxUInt" EmptyMessage="0" ToolTip="The default query port used by the game server. Use the query port expression below to specify a formula to get the query port. For example game port + 10." /> <SolneZa:TextBox ID="TextBoxQueryPortComments" runat="server" placeholder="Comments" WrapperCssClass="riSingle RadInput RadInput_Default MarginRight30" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelRconPort" SkinID="Label" Text="RCon Port:" EnableViewState="false" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:NumericTextBox ID="NumericTextBoxRConPort" runat="server" SkinID="NumericTextBoxUInt" EmptyMessage="0" ToolTip="The default rcon port used by the game server. Use the rcon port expression below to specify a formula to get the rcon port. For example game port + 10." /> <SolneZa:TextBox ID="TextBoxRConPortComments" runat="server" placeholder="Comments" WrapperCssClass="riSingle RadInput RadInput_Default MarginRight30" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelCustomPort1" SkinID="Label" Text="Custom Port 1:" EnableViewState="false" />
