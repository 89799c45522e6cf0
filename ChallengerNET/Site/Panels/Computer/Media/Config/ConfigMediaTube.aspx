<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Media_Config_ConfigMediaTube" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/IntegerControl.ascx" TagPrefix="uc" TagName="IntegerControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for 164's code-behind (its generated class stands only in pieces). --%>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabMediaTube" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowOutput" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxSoundDevice" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxSelectSpeaker" runat="server" Rows="1">
                        <asp:ListItem Value="0" /><asp:ListItem Value="1" /><asp:ListItem Value="2" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowNetwork" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxIp" runat="server" />
                    <asp:TextBox ID="TextBoxPort" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMasterTube" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxMasterTube" runat="server" Rows="1" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowStopDelayInSec" runat="server">
                <Content>
                    <uc:IntegerControl ID="IntStopDelayInSec" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRadioReconnectTimeoutInMin" runat="server">
                <Content>
                    <uc:IntegerControl ID="IntRadioReconnectTimeout" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAnnounceActive" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolAnnounceActive" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAnnounceSoundGain" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxSoundGain" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAnnounceVoiceGain" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxVoiceGain" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowSounds" runat="server">
                <Content>
                    <asp:FileUpload ID="FileUploadSounds" runat="server" />
                    <asp:Button ID="ButtonFileUploadSounds" runat="server" OnClick="ButtonFileUploadSoundsClicked" style="display:none" />
                    <asp:Label ID="LabelFileUploadSounds" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabExternalSources" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderExternalSources" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddSource" runat="server">
                <Content>
                    <uc:Button ID="ButtonCreateNewExternalSource" runat="server" OnClick="ButtonCreateNewExternalSourceClicked" />
                    <asp:Button ID="ButtonRefreshSources" runat="server" OnClick="ButtonRefreshSourcesClicked" style="display:none" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabMediaStores" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderMediaStores" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddStore" runat="server">
                <Content>
                    <uc:Button ID="ButtonCreateNewStore" runat="server" OnClick="ButtonCreateNewStoreClicked" />
                    <asp:Button ID="ButtonRefreshMediaStores" runat="server" OnClick="ButtonRefreshMediaStoresClicked" style="display:none" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabMixer" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowMixerPath" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxTubeSwitchMixer1" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput1" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput1" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer1" runat="server" />
                    <asp:ListBox ID="ListBoxTubeSwitchMixer2" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput2" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput2" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer2" runat="server" />
                    <asp:ListBox ID="ListBoxTubeSwitchMixer3" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput3" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput3" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer3" runat="server" />
                    <asp:ListBox ID="ListBoxTubeSwitchMixer4" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput4" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput4" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer4" runat="server" />
                    <asp:ListBox ID="ListBoxTubeSwitchMixer5" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput5" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput5" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer5" runat="server" />
                    <asp:ListBox ID="ListBoxTubeSwitchMixer6" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxTubeSwitchOutput6" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxTubeSwitchInput6" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldTubeSwitchMixer6" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerVolume" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxVolumeControlMixer" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxVolumeControlOutput" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldVolumeControlMixer" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerBalance" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxBalanceControlMixer" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxBalanceControlOutput" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldBalanceControlMixer" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerTone" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxToneControlMixer" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxToneControlOutput" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldToneControlMixer" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerPower" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxPowerControlMixer" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="MixerChanged" />
                    <asp:ListBox ID="ListBoxPowerControlOutput" runat="server" Rows="1" />
                    <asp:HiddenField ID="HiddenFieldPowerControlMixer" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMixerGotoConfig" runat="server">
                <Content>
                    <uc:Button ID="ButtonGotoMixerConfig" runat="server" OnClick="ButtonGotoMixerConfigClicked" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabPrograms" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowPrgPlay" runat="server" Title="Prg_Play">
                <Content>
                    <uc:PrgEditControl ID="PrgEditPlay" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgStop" runat="server" Title="Prg_Stop">
                <Content>
                    <uc:PrgEditControl ID="PrgEditStop" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgJukebox" runat="server" Title="Prg_Jukebox">
                <Content>
                    <uc:PrgEditControl ID="PrgEditJukebox" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgRadio" runat="server" Title="Prg_Radio">
                <Content>
                    <uc:PrgEditControl ID="PrgEditRadio" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgBalance" runat="server" Title="Prg_ParBalance">
                <Content>
                    <uc:PrgEditControl ID="PrgEditBalance" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgBass" runat="server" Title="Prg_ParBass">
                <Content>
                    <uc:PrgEditControl ID="PrgEditBass" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgMiddle" runat="server" Title="Prg_ParMiddle">
                <Content>
                    <uc:PrgEditControl ID="PrgEditMiddle" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgTrebles" runat="server" Title="Prg_ParTrebles">
                <Content>
                    <uc:PrgEditControl ID="PrgEditTrebles" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgVolume" runat="server" Title="Prg_ParVolume">
                <Content>
                    <uc:PrgEditControl ID="PrgEditVolume" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabGlobal" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowPrgGlobalPlay" runat="server" Title="Prg_GlobalPlay">
                <Content>
                    <uc:PrgEditControl ID="PrgEditGlobalPlay" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPrgGlobalStop" runat="server" Title="Prg_GlobalStop">
                <Content>
                    <uc:PrgEditControl ID="PrgEditGlobalStop" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
