<%@ Control Language="C#" AutoEventWireup="true" CodeFile="FoundDevice.ascx.cs" Inherits="Panels_Computer_Assistants_InsertElement_FoundDevice" %>
<div id="DeviceEntry" runat="server" class="deviceEntry" data-interfacename="" data-devicename="" data-hiddenbyuser="">
    <div class="deviceEntry-image">
        <asp:CheckBox ID="CheckBoxAddDevice" runat="server" CssClass="ChkBoxClass showInAdvancedMode" TabIndex="-1" />
        <div id="DeviceImage" runat="server"></div>
    </div>

    <div class="deviceEntry-body">
        <div class="deviceEntry-infos">
            <div class="deviceEntry-infoline">
                <asp:Label ID="LabelDisplayTitle" runat="server" Text="" CssClass="font-14" />
            </div>
            <div class="showInAdvancedMode deviceEntry-infoline">
                <asp:TextBox ID="TextBoxDisplayName" runat="server" CssClass="font-18" AutoPostBack="false" />
            </div>
            <div class="showInBasicMode deviceEntry-infoline">
                <asp:Label ID="LabelDisplayDescription" runat="server" Text="" CssClass="font-18" />
            </div>
            <div class="deviceEntry-infoline">
                <asp:Label ID="LabelDisplayInfo1" runat="server" Text="" CssClass="font-12" />
            </div>
            <div class="deviceEntry-infoline">
                <asp:Label ID="LabelDisplayInfo2" runat="server" Text="" CssClass="font-12" />
            </div>
        </div>
        <div class="deviceEntry-functions">
            <div id="HideDeviceFunction" runat="server" class="btn btn-sm tmi-cancel"></div>
            <div id="UnhideDeviceFunction" runat="server" class="btn btn-sm btn-light tmi-cancel"></div>
            <div id="IdentifyDeviceFunction" runat="server" class="btn btn-sm tmi-eye"></div>

            <div id="ButtonInsertElement" runat="server" class="btn btn-default btn-sm align-right showInBasicMode" style="margin-left: auto;">
                <asp:Literal runat="server" Text="<%$ Resources:Resource, BUTTON_ADD %>" />
            </div>
        </div>
    </div>
</div>
