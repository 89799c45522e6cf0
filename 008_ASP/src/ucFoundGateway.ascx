<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ucFoundGateway.ascx.cs" Inherits="Panels_Computer_Assistants_InsertElement_FoundGateway" %>
<div id="DeviceEntry" runat="server" class="deviceEntry" data-interfacename="" data-devicename="">
    <div class="deviceEntry-image">
        <div id="DeviceImage" runat="server" style="height: 150px; width: 150px; background-repeat: no-repeat;"></div>
    </div>

    <div class="deviceEntry-body">
        <div class="deviceEntry-infos">
            <div>
                <asp:Label ID="LabelDeviceType" runat="server" Text="" CssClass="font-14" />
            </div>
            <div>
                <asp:Label ID="LabelAddress" runat="server" Text="" CssClass="font-16" />
            </div>
            <div>
                <asp:Label ID="LabelPairmode" runat="server" Text="" CssClass="font-14" />
            </div>
            <div>
                <div id="ButtonPair" runat="server" class="btn btn-default btn-sm">
                    <asp:Literal runat="server" Text="Verbinden" />
                </div>
                <div id="ButtonRemove" runat="server" class="btn btn-default btn-sm" style="display: none">
                    <asp:Literal runat="server" Text="Löschen" />
                </div>
            </div>
        </div>
    </div>
</div>
