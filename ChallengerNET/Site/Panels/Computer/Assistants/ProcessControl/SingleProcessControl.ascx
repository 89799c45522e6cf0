<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_ProcessControl_SingleProcessControl" %>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<uc:usercontrols_config_configrowcontrol_ascx ID="ConfigRow" runat="server">
    <Content>
        <uc:usercontrols_config_applicationstartstopcontrol_ascx ID="AppStartStop" runat="server" ApplicationType="" IsAutoPostBackEnabled="false" />
    </Content>
</uc:usercontrols_config_configrowcontrol_ascx>
