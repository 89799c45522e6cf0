<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigRowCustomPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRow" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEdit" %>
<uc:ConfigRow ID="ConfigRowCustomPrg" runat="server">
    <Content>
        <asp:UpdatePanel ID="customPrgUpatePanel" runat="server" UpdateMode="Conditional">
            <ContentTemplate>
                <uc:PrgEdit ID="PrgEdit" runat="server" />
            </ContentTemplate>
        </asp:UpdatePanel>
    </Content>
</uc:ConfigRow>
