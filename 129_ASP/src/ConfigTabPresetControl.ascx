<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="ConfigTabPresetControl.ascx.cs" Inherits="Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/DirectorControl.ascx" TagPrefix="uc" TagName="DirectorControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<uc:ConfigTabControl ID="ConfigTab" runat="server">
    <Content>
        <uc:ConfigRowControl ID="ConfigRowValue" runat="server" Title="<%$ Resources:Resource, CONFIG_DIRECTOR_SET_POINT %>">
            <Content>
            <div style="float:left">
                        <uc:DirectorControl ID="DirectorValue" runat="server" />
                    </div>
                    <div id="DivButtonPresets" runat="server" style="float:right">
                            <uc:Button ID="ButtonPresets" runat="server" Width="150" Height="40" Color="Blue"
                                Text="<%$ Resources:Resource, CONFIG_DIRECTOR_TAB %>"
                                Tooltip="<%$ Resources:Resource, CONFIG_DIRECTOR_ADJUST %>"
                                OnClick="ButtonDirectorClicked" /> 
                    </div>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowSetPreset" runat="server" Title="<%$ Resources:Resource, CONFIG_DIRECTOR_PRESET_ACTIVATE %>">
            <Content>
                <div>
                    <div style="float:left"></div>
                    <div style="float:right">
                        <uc:Button ID="ButtonSetPreset" runat="server" Width="150" Height="40" Color="Green"
                            Text="<%$ Resources:Resource, CONFIG_DIRECTOR_PRESET_BUTTON_ACTIVATE %>"
                            OnClick="ButtonSetPresetClicked" />
                    </div>
                </div>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDeletePreset" runat="server" Title="<%$ Resources:Resource, BUTTON_DELETE %>">
            <Content>
                <div>
                    <div style="float:left"></div>
                    <div style="float:right">
                        <uc:Button ID="ButtonDeletePreset" runat="server" Width="150" Height="40" Color="Red"
                            Text="<%$ Resources:Resource, CONFIG_DIRECTOR_PRESET_BUTTON_REMOVE_OPERATION_LEVEL %>"
                            OnClick="ButtonDeletePresetClicked" />
                    </div>
                </div>
            </Content>
        </uc:ConfigRowControl>
    </Content>
</uc:ConfigTabControl>
