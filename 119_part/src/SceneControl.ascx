<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="SceneControl.ascx.cs" Inherits="Panels_Computer_Assistants_Scenes_SceneControl" %>
<%@ Register TagPrefix="uc" TagName="Button" Src="~/UserControls/Button.ascx" %>
<%@ Register TagPrefix="uc" TagName="PopUpNewScene" Src="~/Panels/Computer/Assistants/Scenes/PopUpNewScene.ascx" %>
<asp:Panel runat="server" CssClass="sceneTableElement noselect">

    <div id="DivTitleContainer" runat="server" class="sceneElement-TitleContainer">
        <div class="sceneTableElement-Title">
            <asp:Label ID="SceneTitle" runat="server"></asp:Label>
        </div>
    </div>

    <asp:UpdatePanel ID="SceneUpdatePanel" runat="server" UpdateMode="Conditional">
        <ContentTemplate>

            <asp:Panel ID="RightHandSide" runat="server" CssClass="sceneTableElement-SceneDeaktivateButtonContainer">
                <div>
                    <uc:Button ID="DeaktivateButton" runat="server" Symbol="tmi-off-minimal" Opaque="100" SymbolColor="red" Color="4F5D65" Height="55" Width="55"
                        Tooltip="<%$ Resources:Resource, CONFIG_SCENE_TURN_OFF %>" OnClick="DeaktivateSceneButton_OnClick" />
                </div>
            </asp:Panel>

            <asp:Panel ID="SceneButtonDiv" runat="server" CssClass="sceneTableElement-SceneButtonContainer">
                <uc:Button ID="SceneButton" runat="server" Symbol="tmi-on-minimal" SymbolColor="FFFFFF" Opaque="100" Color="4F5D65" PressColor="54B17A" TextY="80" Width="55" Height="55"
                    Tooltip="<%$ Resources:Resource, CONFIG_SCENE_TURN_ON %>" />
            </asp:Panel>

            <asp:Panel ID="PanelConfig" runat="server" CssClass="sceneTableElement-configContainer">
                <div>
                    <uc:Button ID="ConfigScene" runat="server" Symbol="tmi-settings" SymbolColor="blue" Opaque="100" Color="4F5D65" Width="55" Height="55"
                        Tooltip="<%$ Resources:Resource, CONFIG_SCENE_EDIT %>" OnClick="ConfigButton_OnClick" />
                </div>
            </asp:Panel>
            <uc:PopUpNewScene ID="NewScenePopUp" runat="server"
                Title="<%$ Resources:Resource, CONFIG_SCENE_POPUP_ADD_TITLE %>"
                Description="<%$ Resources:Resource, DESCRIPTION %>" />

        </ContentTemplate>
    </asp:UpdatePanel>


</asp:Panel>
