<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigRowCustomParameterControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRow" %>
<uc:ConfigRow ID="ConfigRowCustomProperty" runat="server">
    <Content>
        <asp:PlaceHolder ID="PlaceHolder" runat="server" />
    </Content>
</uc:ConfigRow>
