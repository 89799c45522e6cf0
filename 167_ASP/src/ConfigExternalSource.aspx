<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigExternalSource.aspx.cs" Inherits="Panels_Computer_Media_Config_ConfigExternalSource" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowTextBoxControl.ascx" TagPrefix="uc" TagName="ConfigSubRowTextBoxControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
<uc:ConfigTabControl ID="ConfigTab" runat="server">
    <Content>
        <uc:ConfigRowControl ID="ConfigRowName" runat="server" Title="<%$ Resources:Resource, NAME %>">
            <Content>
                <div>
                    <div style="float:left;font-weight:bold"><asp:Literal ID="LiteralNodeName" runat="server" /></div>
                    <div id="DivButtonRenameNode" runat="server" style="float:right;display:none">
                        <asp:UpdatePanel ID="UpdatePanelRename" runat="server">
                            <ContentTemplate>
                            <uc:Button ID="ButtonRenameNode" runat="server" Width="150" Height="40" Text="<%$ Resources:Resource, BUTTON_RENAME %>" OnClick="ButtonRenameNodeClicked" />
                        </ContentTemplate>
                        </asp:UpdatePanel>
                    </div>
                </div>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
            <Content>
                <asp:TextBox ID="TextBoxDescription" runat="server" Width="400px" />
            </Content>
        </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerPath" runat="server" HasConfigSubRows="true" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_SINGNAL_PATH %>" Subtitle="<%$ Resources:Resource, CONFIG_MIXER_PATH_DESC %>">
                <Content>
                    <uc:ConfigSubRowControl runat="server" Width="60">
                        <Content>
                            <asp:Label runat="server" Width="200px" Text="<%$ Resources:Resource, HOUSEBASE_TYPE_MEDIA_MIXER_LONG %>" />
                            <asp:Label runat="server" Width="90px" Text="<%$ Resources:Resource, CONFIG_OUTPUT %>" />
                            <asp:Label runat="server" Width="90px" Text="<%$ Resources:Resource, CONFIG_INPUT %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer1" runat="server" Width="60" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_ONE %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer1" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput1" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput1" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer1" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer2" runat="server" Width="60" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_TWO %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer2" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput2" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput2" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer2" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer3" runat="server" Width="60" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_THREE %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer3" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput3" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput3" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer3" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer4" runat="server" Width="60" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_FOUR %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer4" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput4" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput4" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer4" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer5" runat="server" Width="60" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_FIVE %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer5" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput5" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput5" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer5" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="SubRowMixer6" runat="server" Width="60" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_MIXER_SIX %>">
                        <Content>
                        <asp:ListBox ID="ListBoxTubeSwitchMixer6" runat="server" Rows="1" SelectionMode="Single" Width="200px" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                        <asp:ListBox ID="ListBoxTubeSwitchOutput6" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:ListBox ID="ListBoxTubeSwitchInput6" runat="server" Rows="1" SelectionMode="Single" Width="90px" />
                        <asp:HiddenField ID="HiddenFieldTubeSwitchMixer6" runat="server" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowConnectedToTube" runat="server" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE %>" Subtitle="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_CONNECTED_WITH_TUBE_DESC %>">
                <Content>
                    <asp:ListBox ID="ListBoxConnectedToTube" runat="server" Rows="1" SelectionMode="Single" Width="200px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgSelect" runat="server" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_ON_SELECT %>" Subtitle="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_ON_SELECT_DESC %>">
                <Content>
                    <uc:PrgEditControl ID="PrgSelect" runat="server" Desc="Prg_Select" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgUnSelect" runat="server" Title="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_ON_UNSELECT %>" Subtitle="<%$ Resources:Resource, CONFIG_EXTERNAL_SOURCE_ON_UNSELECT_DESC %>">
                <Content>
                    <uc:PrgEditControl ID="PrgUnSelect" runat="server" Desc="Prg_UnSelect" />
                </Content>
            </uc:ConfigRowControl>
    </Content>
</uc:ConfigTabControl>
</asp:Content>
