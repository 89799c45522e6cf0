<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" ValidateRequest="true" CodeBehind="CreateNewElement.aspx.cs" Inherits="Panels_Computer_Map_CreateNewElement" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabControl runat="server" Tab="<%$ Resources:Resource, CONFIG_CREATE_TAB %>" Title="<%$ Resources:Resource, CONFIG_CREATE_TITLE %>">
        <Content>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, BUILDING_SECTION %>">
                <Content>
                    <asp:TextBox ID="TextBoxPosP" runat="server" Width="100px" ReadOnly="true" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPosition" runat="server" Title="<%$ Resources:Resource, POSITION %>" Subtitle="<%$ Resources:Resource, CONFIG_CREATE_POSITION_DESC %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowPosX" runat="server" Title="<%$ Resources:Resource, CONFIG_CREATE_POSITION_X %>">
                        <Content>
                            <asp:TextBox ID="TextBoxPosX" runat="server" Width="40px" style="text-align:right" ReadOnly="true" /> px
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowPosY" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_CREATE_POSITION_Y %>">
                        <Content>
                            <asp:TextBox ID="TextBoxPosY" runat="server" Width="40px" style="text-align:right" ReadOnly="true" /> px
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowInterface" runat="server" Title="<%$ Resources:Resource, INTERFACE %>">
                <Content>
                    <asp:ListBox ID="ListBoxInterface" runat="server" Width="200px" Rows="1" SelectionMode="Single" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, CATEGORY %>">
                <Content>
                    <asp:ListBox ID="ListBoxCategory" runat="server" Rows="1" SelectionMode="Single" Width="160px" AutoPostBack="true" OnSelectedIndexChanged="ListBoxCategory_SelectedIndexChanged">
                        <asp:ListItem Value="Actors" Selected="True" Text="<%$ Resources:Resource, ACTORS %>" />
                        <asp:ListItem Value="Sensors" Text="<%$ Resources:Resource, SENSORS %>" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, DEVICE %>">
                <Content>
                    <asp:ListBox ID="ListBoxDevice" runat="server" Rows="1" SelectionMode="Single" Width="400px" AutoPostBack="true" OnSelectedIndexChanged="ListBoxDevice_SelectedIndexChanged" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, TEMPLATE %>">
                <Content>
                    <asp:ListBox ID="ListBoxTemplate" runat="server" Rows="1" SelectionMode="Single" Width="400px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, NODE_NAME %>">
                <Content>
                    <asp:TextBox ID="TextBoxNodeName" runat="server" Width="300px" /><br />
                    <asp:CustomValidator ID="cvNodeName" runat="server" ControlToValidate="TextBoxNodeName" ValidateEmptyText="true" SetFocusOnError="true" OnServerValidate="ValidateTextBoxNodeName" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" Width="300px" /><br />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowSwitch" runat="server" Title="<%$ Resources:Resource, HOUSEBASE_TYPE_SWITCH_SHORT %>">
                <Content>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_CREATE_SWITCH_DESC %>" />
                    <asp:ListBox ID="ListBoxSwitchHorizontal" runat="server" Rows="1" SelectionMode="Single" Width="50px">
                        <asp:ListItem Text="1" Value="1" Selected="True" />
                        <asp:ListItem Text="2" Value="2" />
                        <asp:ListItem Text="3" Value="3" />
                        <asp:ListItem Text="4" Value="4" />
                        <asp:ListItem Text="5" Value="5" />
                        <asp:ListItem Text="6" Value="6" />
                        <asp:ListItem Text="7" Value="7" />
                        <asp:ListItem Text="8" Value="8" />
                        <asp:ListItem Text="9" Value="9" />
                        <asp:ListItem Text="10" Value="10" />
                    </asp:ListBox>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_CREATE_SWITCH_VERTICAL %>" />
                     <asp:ListBox ID="ListBoxSwitchVertical" runat="server" Rows="1" SelectionMode="Single" Width="50px">
                        <asp:ListItem Text="1" Value="1" Selected="True" />
                        <asp:ListItem Text="2" Value="2" />
                        <asp:ListItem Text="3" Value="3" />
                        <asp:ListItem Text="4" Value="4" />
                        <asp:ListItem Text="5" Value="5" />
                        <asp:ListItem Text="6" Value="6" />
                        <asp:ListItem Text="7" Value="7" />
                        <asp:ListItem Text="8" Value="8" />
                        <asp:ListItem Text="9" Value="9" />
                        <asp:ListItem Text="10" Value="10" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
</asp:Content>
