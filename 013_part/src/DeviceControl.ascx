<%@ Control Language="C#" AutoEventWireup="true" CodeFile="DeviceControl.ascx.cs" Inherits="Panels_Computer_Assistants_Diagnosis_DeviceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<uc:ConfigRowControl ID="DeviceContent" runat="server">
    <Content>

        <div class="LeftTypeDiv">
            <asp:Label ID="LabelDeviceTypeActorOrSensor" runat="server" CssClass="typeLabel"></asp:Label>
            <asp:Label ID="LabelDeviceType" runat="server" CssClass="smallLabel"></asp:Label>
        </div>

        <asp:Panel ID="rightDiv" runat="server" class="rightNameDiv">
            <asp:Label ID="LabelDeviceDescription" runat="server" CssClass="highLightLabel"></asp:Label>
            <asp:Label runat="server" Text=" ("></asp:Label>
            <asp:Label ID="LabelDeviceName" runat="server"></asp:Label>
            <asp:Label runat="server" Text=" )"></asp:Label>
        </asp:Panel>

    </Content>
</uc:ConfigRowControl>
