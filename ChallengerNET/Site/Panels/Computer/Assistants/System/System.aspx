<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" Inherits="Panels_Computer_Assistants_System_System" %>
<%-- The plainest markup for what the page class (042_part/src/Panels_Computer_Assistants_System_System.cs)
     declares: the general settings, network, information and start program tabs. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
  <uc:usercontrols_config_configtabcontrol_ascx ID="ConfigTabGeneralSettings" runat="server">
    <Content>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowName" runat="server"><Content><asp:TextBox ID="SystenNameTextBox" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowEmail" runat="server"><Content><asp:TextBox ID="TextBoxEmail" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowAddress" runat="server"><Content><asp:TextBox ID="SystemAddressTextBox" runat="server" TextMode="MultiLine" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowPostalCode" runat="server"><Content><asp:TextBox ID="SystenPostalCodeTextBox" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowPosition" runat="server"><Content><asp:TextBox ID="TextBoxPosLongitude" runat="server" /><asp:TextBox ID="TextBoxPosLatitude" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowLogDebugInfo" runat="server"><Content><uc:usercontrols_config_boolcontrol_ascx ID="BoolLogDebugInfo" runat="server" OnColor="Green" OffColor="Red" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
    </Content>
  </uc:usercontrols_config_configtabcontrol_ascx>
  <uc:usercontrols_config_configtabcontrol_ascx ID="ConfigTabNetwork" runat="server">
    <Content>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowPhoneHomeNic" runat="server">
        <Content>
          <asp:ListBox ID="ListBoxNic" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxNic_OnSelectedIndexChanged" />
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow1" runat="server"><Content><uc:usercontrols_config_boolcontrol_ascx ID="BoolDHCP" runat="server" OnColor="Green" OffColor="Red" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow2" runat="server"><Content><asp:TextBox ID="TextBoxIpAddress" runat="server" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow3" runat="server"><Content><asp:TextBox ID="TextBoxSubnet" runat="server" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow4" runat="server"><Content><asp:TextBox ID="TextBoxGateway" runat="server" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow5" runat="server"><Content><asp:TextBox ID="TextBoxDNS1" runat="server" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow6" runat="server"><Content><asp:TextBox ID="TextBoxDNS2" runat="server" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
          <uc:usercontrols_config_configsubrowcontrol_ascx ID="SubRow7" runat="server" IsLastSubRow="true"><Content><uc:usercontrols_button_ascx ID="SaveIPSettings" runat="server" OnClick="ButtonSaveIpClicked" /></Content></uc:usercontrols_config_configsubrowcontrol_ascx>
        </Content>
      </uc:usercontrols_config_configrowcontrol_ascx>
    </Content>
  </uc:usercontrols_config_configtabcontrol_ascx>
  <uc:usercontrols_config_configtabcontrol_ascx ID="ConfigTabInfo" runat="server">
    <Content>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowVersion" runat="server"><Content><asp:Panel ID="VersionContainer" runat="server"><asp:Label ID="LabelVisi" runat="server" /></asp:Panel></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowDotNet" runat="server"><Content><asp:Label ID="LabelDotNetVersion" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowSerial" runat="server"><Content><asp:Label ID="LabelSerial" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowHardwareFingerprint" runat="server"><Content><asp:Label ID="LabelHardwareFingerprint" runat="server" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRowLicense" runat="server"><Content><asp:TextBox ID="TextBoxLicenseKey" runat="server" /><asp:Label ID="LabelLicenseType" runat="server" /><uc:usercontrols_button_ascx ID="ButtonCheckLicense" runat="server" OnClick="ButtonCheckLicenseClicked" /></Content></uc:usercontrols_config_configrowcontrol_ascx>
    </Content>
  </uc:usercontrols_config_configtabcontrol_ascx>
  <uc:usercontrols_config_configtabcontrol_ascx ID="ConfigPrg" runat="server">
    <Content>
      <uc:usercontrols_config_prgeditcontrol_ascx ID="BackBoneStartup" runat="server" />
    </Content>
  </uc:usercontrols_config_configtabcontrol_ascx>
</asp:Content>
