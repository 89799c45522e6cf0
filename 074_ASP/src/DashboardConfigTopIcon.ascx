<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Dashboard_DashboardConfigTopIcon" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ColorChooserControl.ascx" TagPrefix="uc" TagName="ColorChooserControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/IconSelecter.ascx" TagPrefix="uc" TagName="IconSelecter" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigTabControl ID="ConfigTab" runat="server" HideSaveButton="false" Tab="<%$ Resources:Resource, SYMBOL %>" Title="<%$ Resources:Resource, SYMBOL_SETTINGS %>">
    <Content>
        
        
        <uc:ConfigRowControl ID="ConfigRow2" runat="server" Title="<%$ Resources:Resource, SYMBOL %>" Subtitle="<%$ Resources:Resource, SYMBOL_SETTINGS_CHOOSER_DESC %>">
            <Content>
                <uc:IconSelecter ID="IconSelecter" runat="server" UseExternalPopUp="true" />
            </Content>
        </uc:ConfigRowControl>

        
        <uc:ConfigRowControl ID="ConfigRowColorBackground" runat="server" Title="<%$ Resources:Resource, SYMBOL_COLOR %>" Subtitle="<%$ Resources:Resource, SYMBOL_COLOR_SETTING_DESC %>">
            <Content>
                <uc:ColorChooserControl runat="server" ColorName="" ID="IconColor" />
            </Content>
        </uc:ConfigRowControl>

        
        <uc:ConfigRowControl ID="ConfigRowIndex" runat="server" Title="<%$ Resources:Resource, DISPLAY_PRIORITY %>" Subtitle="<%$ Resources:Resource, DISPLAY_PRIORITY_DESC %>">
            <Content>
                <div class="align-right mr-3">
                    <asp:DropDownList ID="PriorityDropdown" runat="server" style="width: 175px">
                        <asp:ListItem Value="0" Text="<%$ Resources:Resource, PRIORITY_NOT_SET %>" />
                        <asp:ListItem Value="1" Text="<%$ Resources:Resource, PRIORITY_HIGHEST %>" />
                        <asp:ListItem Value="2" Text="<%$ Resources:Resource, PRIORITY_VERY_HIGH %>" />
                        <asp:ListItem Value="3" Text="<%$ Resources:Resource, PRIORITY_HIGH %>" />
                        <asp:ListItem Value="4" Text="<%$ Resources:Resource, PRIORITY_MIDDLE %>" />
                        <asp:ListItem Value="5" Text="<%$ Resources:Resource, PRIORITY_LOW %>" />
                        <asp:ListItem Value="6" Text="<%$ Resources:Resource, PRIORITY_VERY_LOW %>" />
                        <asp:ListItem Value="7" Text="<%$ Resources:Resource, PRIORITY_LOWEST %>" />
                    </asp:DropDownList>
                </div>
            </Content>
        </uc:ConfigRowControl>

        
        <uc:ConfigRowControl ID="ConfigRow3" runat="server" Title="<%$ Resources:Resource, SYMBOL_VISIBILITY %>" Subtitle="<%$ Resources:Resource, SYMBOL_VISIBILITY_DESC %>">
            <Content>
                <uc:PrgEditControl ID="VisibilityPrg" runat="server" PrgReturnType="bool" />
            </Content>
        </uc:ConfigRowControl>
        
        
        <uc:ConfigRowControl ID="ConfigRowDelete" runat="server" Title="<%$ Resources:Resource, SYMBOL_DELETE %>">
            <Content>
                <div class="align-right">
                    <uc:Button ID="DleteSymbolBtn" runat="server" Width="100" Color="red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="DleteSymbolBtn_OnClick" />
                </div>
            </Content>
        </uc:ConfigRowControl>
    </Content>
</uc:ConfigTabControl>
