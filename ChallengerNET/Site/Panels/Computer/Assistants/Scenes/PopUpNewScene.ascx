<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Scenes_PopUpNewScene" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Panel ID="ContentBlocker" runat="server" Visible="false" CssClass="contentBlocker" />
<asp:Panel ID="PopUpSimple" runat="server" Visible="false" CssClass="popup popUpNewSceneElement" Height="350px">
    <div class="popup-Title">
        <asp:Label ID="PopUpTitle" runat="server" />
    </div>
    <div class="popup-Content p-2">
        <asp:Label ID="DescriptionLabel" runat="server" />
        <asp:TextBox ID="InputTextbox" runat="server" CssClass="InputTextBox w-100" />
        <asp:Label ID="Label2" runat="server" Text="<%$ Resources:Resource, POPUP_COPY_FROM %>" />
        <asp:DropDownList ID="DropDownCreateSceneCopy" runat="server" CssClass="InputTextBox w-100" />
        <asp:Label ID="Label1" runat="server" Text="<%$ Resources:Resource, CONFIG_ROOM_CREATE_FROM_ROOM %>" />
        <asp:DropDownList ID="DropDownListRooms" runat="server" CssClass="InputTextBox w-100" />
    </div>
    <div class="popup-Button-Container">
        <uc:Button ID="SaveClicked" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_CREATE %>"
            Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" OnClick="SaveClicked_OnClick" />
        <uc:Button ID="DiscardClicked" runat="server" Color="Red" Width="105" CausesValidation="false" Text="<%$ Resources:Resource, CLOSE %>"
            Tooltip="<%$ Resources:Resource, CLOSE %>" OnClick="DiscardClicked_OnClick" />
    </div>
</asp:Panel>
