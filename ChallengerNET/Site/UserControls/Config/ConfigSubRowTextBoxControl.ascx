<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigSubRowTextBoxControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRow" %>
<uc:ConfigSubRow ID="ConfigSubRow" runat="server">
    <Content>
        <asp:TextBox ID="TextBox" runat="server" Width="250px" />
    </Content>
</uc:ConfigSubRow>
