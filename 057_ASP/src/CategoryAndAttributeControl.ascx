<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CategoryAndAttributeControl.ascx.cs" Inherits="Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigRowControl ID="EntryRow" runat="server" Title="" Subtitle="">
    <Content>

        <asp:Panel runat="server" CssClass="status-Container configTextBox-Container">
            <asp:TextBox ID="EntryValue" runat="server" Text="" Width="350px" />
        </asp:Panel>

        <div class="right-Button">
            <uc:Button ID="DeleteEntry" runat="server" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" Color="Red"
                Tooltip="<%$ Resources:Resource, CONFIG_DELETE_ENTRY %>" OnClick="DeleteEntry_OnClick" />
        </div>

    </Content>
</uc:ConfigRowControl>
