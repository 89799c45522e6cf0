<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigRowAddress.ascx.cs" Inherits="UserControls_Config_ConfigRowAddress" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigRowControl ID="ConfigRow" runat="server">
    <Content>
        <div>
            <asp:UpdatePanel ID="UpdatePanelAddress" runat="server">
                <ContentTemplate>
            <div style="float:left">
                <asp:TextBox ID="TextBoxAddress" runat="server" Width="200px" ReadOnly="true" style="background-repeat:repeat;background-image:url('/Visi2/_Library/MkElement.aspx?Type=BoxBlur&W=10&H=10&Color=666666&Opal=50');" />
            </div>
            <div style="float:right">
                <uc:Button ID="ButtonEditAddress" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_CHANGE %>" OnClick="ButtonEditAddressClicked" />
            </div>
                </ContentTemplate>
            </asp:UpdatePanel>
        </div>
    </Content>
</uc:ConfigRowControl>
