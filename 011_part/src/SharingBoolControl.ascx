<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="SharingBoolControl.ascx.cs" Inherits="Panels_Computer_Assistants_Sharing_SharingBoolControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>

<div class="align-right mt-2">
    <div class="align-right apiEntryContainer" style="width: 300px">

        <div id="ApiInfo" runat="server" EnableViewState="false" class="align-left mr-3 mt-2" style="width: 120px">
            <div class="align-left mr-2">
                <div id="ApiImage" runat="server" class="image" style="height: 20px; width: 20px; border-radius: 100%"></div>
            </div>
            <div class="align-left">
                <asp:Label ID="ApiNameLabel" runat="server" />
            </div>
        </div>

        <uc:BoolControl ID="EntryApiAccessAllowed" runat="server" ClientClickScript="findAndUpdate($(this));" OnText="<%$ Resources:Resource, CONFIG_SHARING_BUTTON_SHARE %>" OffText="<%$ Resources:Resource, CONFIG_SHARING_BUTTON_NO_SHARE %>" /> 

        <div class="hiddenContainerApi">
            <asp:HiddenField ID="HiddenFieldApi" runat="server" />
        </div>
        <div class="hiddenContainerType">
            <asp:HiddenField ID="HiddenFieldType" runat="server" />
        </div>
        <div class="hiddenContainerName">
            <asp:HiddenField ID="HiddenFieldName" runat="server" />
        </div>
        <div class="hiddenContainerValue">
            <asp:HiddenField ID="HiddenFieldValue" runat="server" />
        </div>

        <div id="LinkContainer" runat="server">
            <div class="align-left" style="margin-top: 0; margin-left: 130px;width:172px">
                  <uc:BootstrapButton ID="LinkButton" runat="server" TextSize="12" />
            </div>
        </div>
    </div>
</div>
