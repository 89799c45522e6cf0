<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MessageGroupEntry.ascx.cs" Inherits="Panels_Computer_Assistants_Messageing_MessageGroupEntry" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>
<uc:ConfigRowControl runat="server" ID="EntryRow" Title="<%$ Resources:Resource, RECIPIENT %>">
    <Content>

        <div class="entry-member">
            <asp:TextBox ID="TextBoxMember" runat="server" AutoPostBack="true" CssClass="entry-member-Textbox" ReadOnly="true" OnTextChanged="TextBoxMember_OnTextChanged" /> 
        </div>

        <div class="floatRight">
            <uc:Button runat="server" ID="ButtonEditMember" Symbol="tmi-settings" Color="Blue" Tooltip="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT %>" OnClick="ButtonEditMember_OnClick" />
            <uc:Button runat="server" ID="ButtonDeleteMember" Symbol="tmi-cancel" SymbolSize="16" Color="Red" Tooltip="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_DELETE_RECIPIENT %>" OnClick="ButtonDeleteMember_OnClick" />
        </div>

        <uc:PopUpOneTextBox runat="server" ID="EditPopUp" PopUpVisible="false" Description="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_RECIPIENT %>" OkText="<%$ Resources:Resource, BUTTON_SAVE %>" Title="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_EDIT_RECIPIENT_POPUP %>" OnEventSaveClicked="EditPopUp_OnEventSaveClicked" />

    </Content>
</uc:ConfigRowControl>
