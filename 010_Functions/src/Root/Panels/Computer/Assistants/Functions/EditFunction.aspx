<%@ Page Language="C#" AutoEventWireup="true" ValidateRequest="false" CodeFile="EditFunction.aspx.cs" Inherits="Panels_Computer_Assistants_Functions_EditFunction" %>

<%@ Register Src="~/UserControls/Button.ascx" TagName="button" TagPrefix="UC" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>
        <asp:Label ID="Label4" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_TITLE %>"></asp:Label>
    </title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="fonts" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-fonts.css" />
    <link id="icons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />

</head>
<body style="overflow: auto">
    <form id="Daten" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server" />
        <asp:UpdatePanel ID="UpdatePanel" runat="server">
            <ContentTemplate>
                <div class="clearMediumSpace"></div>
                <div class="w-100 inline-center">
                    <asp:Label ID="Titel" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION %>" class="font-20"></asp:Label>
                    <div class="w-100 m-3 gradientLine-long"></div>
                </div>
                <div class="clearMediumSpace"></div>

                <div id="content" runat="server" class="inline-center">
                    <div>
                        <table cellspacing="2" cellpadding="10" class="tableproperties">
                            <tr class="">
                                <td width="200px">
                                    <b>
                                        <asp:Label ID="Label6" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_NAME %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <asp:TextBox ID="TextBoxFunctionName" runat="server" Width="400px"></asp:TextBox>
                                </td>
                            </tr>
                            <tr class="">
                                <td>
                                    <b>
                                        <asp:Label ID="Label7" runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <asp:TextBox ID="TextBoxDescription" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
                                </td>
                            </tr>
                            <tr class="">
                                <td>
                                    <b>
                                        <asp:Label ID="Label8" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_DESCRIPTION %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <div style="margin: 5px">P1: <asp:TextBox ID="TextBoxP1" runat="server" Width="370px"></asp:TextBox></div>
                                    <div style="margin: 5px">P2: <asp:TextBox ID="TextBoxP2" runat="server" Width="370px"></asp:TextBox></div>
                                    <div style="margin: 5px">P3: <asp:TextBox ID="TextBoxP3" runat="server" Width="370px"></asp:TextBox></div>
                                    <div style="margin: 5px">P4: <asp:TextBox ID="TextBoxP4" runat="server" Width="370px"></asp:TextBox></div>
                                    <div style="margin: 5px">P5: <asp:TextBox ID="TextBoxP5" runat="server" Width="370px"></asp:TextBox></div>
                                </td>
                            </tr>
                            <tr class="">
                                <td>
                                    <b>
                                        <asp:Label ID="Label9" runat="server" Text="<%$ Resources:Resource, CONFIG_PROGRAM %>"></asp:Label>
                                    </b>
                                    <font size="-2">
                                        <br/>
                                        <asp:Label ID="Label10" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PROGRAM_DESCRIPTION %>"></asp:Label>
                                        <br/>
                                    </font>
                                </td>
                                <td>
                                    <div style="text-align: right; width: 400px">
                                        <asp:TextBox ID="Prg" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
                                        <div style="padding-top: 5px">
                                            <UC:button ID="ButtonAssistent" runat="server" OnClientClick="return top.showFunctionWizard(Daten.Prg);" Width="100" Height="30" Text="<%$ Resources: Resource, BUTTON_ASSISTANT %>" />
                                        </div>
                                    </div>
                                </td>
                            </tr>
                            <tr class="">
                                <td>
                                    <b>
                                        <asp:Label ID="Label11" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE %>"></asp:Label>
                                    </b>
                                    <font size="-2">
                                        <br/>
                                        <asp:Label ID="Label12" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_DESCRIPTION %>"></asp:Label>
                                        <br/>
                                    </font>
                                </td>
                                <td>
                                    <div style="text-align: right; width: 400px">
                                        <asp:TextBox ID="TextBoxParametersCustomHtml" runat="server" TextMode="MultiLine" Width="400px" Rows="10"></asp:TextBox>
                                    </div>
                                    <div style="padding-top: 5px">
                                        <asp:Label ID="Label13" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_WIDTH %>"></asp:Label>
                                        <asp:TextBox ID="TextBoxParametersCustomWidth" runat="server" Width="50px"></asp:TextBox> px<br/>
                                        <asp:Label ID="Label14" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_PARAMETER_HTML_CODE_HEIGHT %>"></asp:Label>
                                        <asp:TextBox ID="TextBoxParametersCustomHeight" runat="server" Width="50px"></asp:TextBox> px
                                    </div>
                                </td>
                            </tr>
                            <tr class="" id="TrRemoteFunction" runat="server">
                                <td>
                                    <b>
                                        <asp:Label ID="Label17" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <asp:CheckBox ID="CheckBoxRemoteFunction" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_CHECKBOX %>"/>
                                    <div style="margin-left: 20px">
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label19" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label20" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxRemoteKey" runat="server" Width="200px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label21" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_KEY_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>

                                        <asp:Label ID="Label22" runat="server" Text="<%$ Resources:Resource, PASSWORD %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxPassword" runat="server" Width="200px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label23" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_REMOTE_PASSWORD_DESCRIPTION %>"></asp:Label>
                                        </div>
                                    </div>
                                </td>
                            </tr>
                            <tr class="" id="TrHttpAccess" runat="server">
                                <td>
                                    <b>
                                        <asp:Label ID="Label26" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <asp:CheckBox ID="CheckBoxHttpEnable" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_CHECKBOX %>"/>
                                    <div style="margin-left: 20px">
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label28" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label29" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxHttpSharingName" runat="server" Width="200px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label30" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_NAME_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label31" runat="server" Text="<%$ Resources:Resource, PASSWORD %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxHttpPassword" runat="server" Width="200px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label32" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_PASSWORD_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label33" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxHttpIpAddresses" runat="server" TextMode="MultiLine" Width="400px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label34" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_ACCESS_ALLOWED_IP_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label35" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_URL_CALL %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxHttpUrl" runat="server" TextMode="MultiLine" Width="400px" Rows="6" Font-Size="8pt" ReadOnly="True"></asp:TextBox>
                                    </div>
                                </td>
                            </tr>
                            <tr class="" id="TrCloudRemoteFunction" runat="server">
                                <td>
                                    <b>
                                        <asp:Label ID="Label38" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <asp:CheckBox ID="CheckBoxCloudRemoteFunction" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_CHECKBOX %>"/>
                                    <div style="margin-left: 20px">
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label40" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br/>
                                        <asp:Label ID="Label41" runat="server" Text="<%$ Resources:Resource, PASSWORD %>"></asp:Label>
                                        <br/>
                                        <asp:TextBox ID="TextBoxCloudRemoteFunctionPassword" runat="server" Width="200px"></asp:TextBox>
                                        <div style="font-size: smaller">
                                            <asp:Label ID="Label42" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_CLOUDREMOTE_PASSWORD_DESCRIPTION %>"></asp:Label>
                                        </div>
                                        <br />
                                        <asp:Label ID="Label43" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_HTTP_URL_CALL %>"></asp:Label>
                                        <br />
                                        <asp:TextBox ID="TextBoxCloudRemoteFunctionUrl" runat="server" TextMode="MultiLine" Width="400px" Rows="6" Font-Size="8pt" ReadOnly="True"></asp:TextBox>
                                    </div>
                                </td>
                            </tr>
                            <tr class="" id="tr_validation" runat="server" style="display: none">
                                <td>
                                    <b>
                                        <asp:Label ID="Label46" runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_EDIT_FUNCTION_VALIDATION %>"></asp:Label>
                                    </b>
                                </td>
                                <td>
                                    <div style="color: red">
                                        <asp:Literal ID="LiteralValidation" runat="server"></asp:Literal>
                                    </div>
                                </td>
                            </tr>
                        </table>

                        <div class="mt-3 mb-3" style="float: right">
                            <UC:button ID="ButtonBack" runat="server" Width="105" Height="30" Text="<%$ Resources: Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" />
                            <UC:button ID="ButtonSave" runat="server" Color="Green" Width="105" Height="30" Text="<%$ Resources: Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" />
                        </div>


                    </div>

                </div>
                
            </ContentTemplate>
        </asp:UpdatePanel>
    </form>
</body>
</html>
