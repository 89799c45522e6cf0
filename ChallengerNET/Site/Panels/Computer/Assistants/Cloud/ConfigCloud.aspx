<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Cloud_ConfigCloud" %>
<%-- The plainest markup for what the page class (159_part/src/ConfigCloud.aspx.cs) uses: phone home
     (on/off, network adapter and its addresses) and the cloud sync (on/off, pairing key, status,
     reset and remove). --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<%@ Register TagPrefix="uc" TagName="Bool" Src="~/UserControls/Config/BoolControl.ascx" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
  <uc:Bool ID="BoolPhoneHomeEnabled" runat="server" />
  <asp:ListBox ID="ListBoxNic" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxNic_OnSelectedIndexChanged" />
  <asp:TextBox ID="TextBoxIpAddress" runat="server" ReadOnly="true" />
  <asp:TextBox ID="TextBoxSubnet" runat="server" ReadOnly="true" />
  <asp:TextBox ID="TextBoxGateway" runat="server" ReadOnly="true" />
  <uc:Bool ID="BoolCloudSyncEnabled" runat="server" />
  <div id="ConfigRowPairingKey" runat="server"><asp:TextBox ID="TextBoxPairingKey" runat="server" TextMode="MultiLine" /></div>
  <div id="ConfigRowPro" runat="server"></div>
  <div id="ConfigRowStatus" runat="server">
    <asp:UpdatePanel ID="UpdatePanelStatus" runat="server">
      <ContentTemplate>
        <div id="DivLabel" runat="server"><asp:Label ID="LabelStatus" runat="server" /></div>
        <uc:usercontrols_button_ascx ID="ButtonResetSync" runat="server" OnClick="ButtonResetSync_Clicked" />
        <uc:usercontrols_button_ascx ID="ButtonRemoveSync" runat="server" OnClick="ButtonRemoveSync_Clicked" />
      </ContentTemplate>
    </asp:UpdatePanel>
  </div>
</asp:Content>
