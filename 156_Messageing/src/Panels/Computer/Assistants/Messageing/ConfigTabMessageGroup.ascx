<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Messageing_ConfigTabMessageGroup" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>

<uc:ConfigTabControl ID="ConfigTabMessageGroup" runat="server" Tab="" Title="" HideSaveButton="true">
    <Content>
        <asp:HiddenField ID="HiddenExtraControls" runat="server" />

        <asp:HiddenField ID="HiddenFieldButtonForNew" runat="server" />

        <asp:PlaceHolder ID="PlaceHolderMemberEntries" runat="server" />


        
        <uc:ConfigRowControl ID="newEntryRow" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_NEW_RECIEVER %>">
            <Content>

                <asp:Panel ID="PanelNewChoices" runat="server">

                    <div >
                        <uc:Button ID="local" runat="server" Color="007777" Width="120" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_TYPE_LOCAL %>" OnClick="ButtonClicked" />
                        <uc:Button ID="sms" runat="server" Color="770077" Width="120" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_TYPE_SMS %>" OnClick="ButtonClicked" />
                        <uc:Button ID="mail" runat="server" Color="777700" Width="120" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_TYPE_MAIL %>" OnClick="ButtonClicked" />
                        <uc:Button ID="phone" runat="server" Color="330088" Text="Phone" Width="120" Height="40" SimpleMode="true" OnClick="ButtonClicked" /> 
                    </div>

                </asp:Panel>

                <div class="end-container"/>

                <asp:Panel ID="PanelNewMessageGroupEntry" runat="server" CssClass="entry-member">

                    
                    <asp:TextBox ID="TextBoxNewMessageGroupEntry" runat="server" Visible="false" CssClass="new-entry-TextBox" />
                    
                    <asp:Panel ID="PanelLocalButtons" runat="server" Visible="false">
                        <uc:Button ID="alert" runat="server" Color="660000" PressColor="FF0000" TextSize="14" Width="100" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, BUTTON_ALERT %>" OnClick="ButtonClicked" />
                        <uc:Button ID="warning" runat="server" Color="666600" PressColor="FFFF00" TextSize="14" Width="100" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, BUTTON_WARNING %>" OnClick="ButtonClicked" />
                        <uc:Button ID="info" runat="server" Color="000066" PressColor="8888FF" PressTextColor="FFFFFF" TextSize="14" Width="100" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, BUTTON_INFO %>" OnClick="ButtonClicked" />
                        <uc:Button ID="message" runat="server" Color="006600" PressColor="00FF00" TextSize="14" Width="100" Height="40" SimpleMode="true" Text="<%$ Resources:Resource, MESSAGING_BUTTON_MESSAGE %>" OnClick="ButtonClicked" />
                    </asp:Panel>
                </asp:Panel>

                <div class="end-container"/>

                <div class="floatRight spaceTop AddEntry">
                    <uc:Button ID="ButtonNewMessageGroupEntry" runat="server" Color="Green" Width="150" Height="45" Text="<%$ Resources:Resource, BUTTON_ADD %>" OnClick="ButtonNewMessageGroupEntry_OnClick" />
                </div>
            </Content>
        </uc:ConfigRowControl>

        
        <uc:ConfigRowControl ID="ConfigRowDeleteMessageGroup" runat="server" Title="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_DELETE_TITLE %>">
            <Content>
                <div>
                    <div class="floatRight">
                        <uc:Button ID="ButtonDeleteMessageGroup" runat="server" Width="150" Height="40" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteMessageGroup_OnClick" />
                    </div>
                </div>
            </Content>
        </uc:ConfigRowControl>

    </Content>
</uc:ConfigTabControl>
