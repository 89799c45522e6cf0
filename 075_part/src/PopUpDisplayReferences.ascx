<%@ Control Language="C#" AutoEventWireup="true" CodeFile="PopUpDisplayReferences.ascx.cs" Inherits="Panels_Computer_PopUps_PopUpDisplayReferences" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="jalvivo" TagName="Button" %>
<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-popup.css?rev" + ApplicationInstance.CurrentRevision) %>"/>



<asp:Panel ID="ContentBlocker" runat="server" CssClass="contentBlocker" Visible="false">
</asp:Panel>

<div class="popup loading" style="display: none;background-color: transparent;">
     <div style="background-color: transparent; position: absolute"></div>
    <img ID="AniamtedLoading" Alt=""
                 Src="~/Theme/Symbols/loading_animated.gif" runat="server" style="width: 80px; height: 80px; opacity: 0.5; margin: auto; position: absolute; top: 0; left: 0; bottom: 0; right: 0;"  />
</div>

<asp:Panel ID="PopUpSimple" runat="server" CssClass="popup" Width="650px" Height="500px" Visible="False">

    <div class="popup-Title">
        <asp:Label ID="PopUpTitle" runat="server" Text="<%$ Resources: Resource, REFERENCES%>"></asp:Label>
    </div>


    <div class="popup-Content">
        <div class="popup-Description">
            <b>
                <asp:Label ID="DescriptionLabel" runat="server" Text="<%$ Resources: Resource, POPUP_REFERENCE %>"  style="font-family: robotoregular; font-size: 16px"></asp:Label>
                <asp:Label ID="DescriptionLabel2" runat="server" Text=":" style="font-family: robotoregular; font-size: 16px" ></asp:Label>
            </b>
        </div>
        
        <div style="clear: both"></div>

        <div class="popup-Right">
            <div style="width: 630px; height: 350px; overflow-y: auto;overflow-x:hidden">
                <asp:PlaceHolder ID="PlaceHolderLinks" runat="server"></asp:PlaceHolder>
            </div>
        </div>
    </div>


    <div class="popup-Button-Container">
        <div class="popup-Cancel">
            <jalvivo:Button Color="Red" ID="DiscardClicked" runat="server" OnClick="DiscardClicked_OnClick" Width="105" CausesValidation="False" Text="<%$ Resources: Resource, CLOSE %>"  Tooltip="<%$ Resources: Resource, CLOSE %>" />
        </div>
    </div>
</asp:Panel>
