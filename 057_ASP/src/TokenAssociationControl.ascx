<%@ Control Language="C#" AutoEventWireup="true" CodeFile="TokenAssociationControl.ascx.cs" Inherits="Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<uc:ConfigSubRowControl ID="SubRowTokenAssociation" runat="server" Title="Key" Subtitle="Key belonging to token">
    <Content>
        <uc:BoolControl ID="BoolAssosiated" runat="server" OnWidth="80" OffWidth="80"
            OnText="<%$ Resources:Resource, CHOICE_ON %>" OffText="<%$ Resources:Resource, CHOICE_OFF %>" />
    </Content>
</uc:ConfigSubRowControl>
