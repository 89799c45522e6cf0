<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetAlarm.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetAlarm" %>
<%-- 074_ASP/src/Panels/Computer/Dashboard/WidgetAlarm.ascx with the registration of uc:Button it lacks (BootstrapButton, as its designer file declares the buttons). --%>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="Button" %>
<div runat="server" ID="AlarmPanel" class="w-100 inline-center alarmContainer" style="margin-top: 10px">

    <div runat="server" ID="AlarmBtnPanel" class="alarmDiv" style="width: 100px">
        <uc:Button color="transparent"  iconsize="25" height="50" ID="AlarmBtn" runat="server"/>
    </div>
    
     <div runat="server" ID="ArmPanel" class="alarmArmDiv" style="width: 50px;margin-left: 10px">
        <uc:Button height="50" clientclick="SetAlarmValue($(this),'arm')" icon="tmi-lock-closed" iconcolor="white" iconsize="25" ID="ArmAlarmZone" runat="server"/>
    </div>

</div>
