                        <tr runat="server" id="TRBukGet">
                            <td class="FieldName">
                                <SolneZa:Label runat="server" ID="LabelBukGet" SkinID="Label" Text="BukGet:" EnableViewState="false" />
                            </td>
                            <td class="FieldValue">
                                <SolneZa:DropDownList runat="server" ID="DropDownListBukGet" SkinID="DropDownList">
                                </SolneZa:DropDownList>
                            </td>
                        </tr>
                        <tr runat="server" id="TRGameTrackerDotCom">
                            <td class="FieldName"><SolneZa:Label runat="server" ID="LabelGameTrackerDotCom" SkinID="Label" Text="GameTracker.com:" EnableViewState="false" /></td>
                            <td class="FieldValue">
                                <SolneZa:DropDownList runat="server" ID="DropDownListGameTrackerDotCom" SkinID="DropDownList" />
                            </td>
                        </tr>
                        <tr runat="server" id="TRLinksTemplate">
                            <td class="FieldName"><SolneZa:Label runat="server" ID="LabelLinksTemplate" SkinID="Label" Text="Links:" EnableViewState="false" /></td>
                            <td class="FieldValue">
                                <SolneZa:DropDownList runat="server" ID="DropDownListLinksTemplate" SkinID="DropDownList" />
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2">
                            </td>
                        </tr>
