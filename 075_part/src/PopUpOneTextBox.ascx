<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_PopUps_PopUpOneTextBox" %>

<%@ Register TagPrefix="UserControl" TagName="Button" Src="~/UserControls/Button.ascx" %>

<link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("~/css/altavio-popup.css?rev16382")%>"/>

<script>
    $(function() {

        $document = $('#<%=PopUpSimple.ClientID%>');

        <%=Resources.Resource.POPUP_DELETE%>

        <asp:Panel ID="ContentBlocker" CssClass="contentBlocker" Visible="false" runat="server">
        </asp:Panel>

        <asp:Panel ID="PopUpSimple" CssClass="popup" Width="450" Height="160" Visible="false" runat="server">

            <div class="popup-Title">
                <asp:Label ID="PopUpTitle" Text="Please insert custom text for title" runat="server" />
            </div>


            <div class="popup-Content">
                <div class="popup-Description" style="width: 110px !important">
                    <b>
                        <asp:Label ID="DescriptionLabel" Text="Description text here" Style="font-family: robotoregular; font-size: 16px" runat="server" />
                    </b>
                </div>
                <div class="popup-Right">
                    <asp:TextBox ID="InputTextbox" CssClass="InputTextBox" Width="300" runat="server"></asp:TextBox>
                </div>
            </div>


            <div class="popup-Button-Container">
                <div class="popup-Save">
                    <UserControl:Button ID="SaveClicked" Color="Green" Width="105" onclick="SaveClicked_OnClick" text="<%$Resources:Resource, BUTTON_CREATE%>" tooltip="<%$Resources:Resource, SAVE_AND_CLOSE%>" runat="server" />
                </div>
                <div class="popup-Cancel">
                    <UserControl:Button ID="DiscardClicked" Color="Red" Width="105" onclick="DiscardClicked_OnClick" CausesValidation="false" text="<%$Resources:Resource, CLOSE%>" tooltip="<%$Resources:Resource, CLOSE%>" runat="server" />
                </div>
            </div>
        </asp:Panel>
