<%@ Control Language="C#" AutoEventWireup="true" CodeFile="HelperPopUp.ascx.cs" Inherits="Panels_Computer_FunctionWizards_HelperPopUp" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-popup.css?rev16382") %>"/>


<asp:Panel ID="ContentBlocker" runat="server" Visible="false" CssClass="contentBlocker"> </asp:Panel>

<asp:Panel ID="PopUpSimple" runat="server" CssClass="popup HelperPopUpMainPanel" style="display: none" Width="450px" Height="160px" Visible="true">
    
    <div class="HiddenFieldSelectedPage"><asp:HiddenField ID="SelectedPage" runat="server" /></div>
    <div class="HiddenFieldSelectedVarName"> <asp:HiddenField ID="SelectedVarName" runat="server" /></div>
    <div class="HiddenFieldLinkedValue"><asp:HiddenField ID="SelectedLinkedValue" runat="server" /></div>
    <asp:HiddenField ID="SelectedLinkedValue2" runat="server" />
    <asp:HiddenField ID="ReturnValue" runat="server" />


    <asp:UpdatePanel ID="HelperPopUpUpdatePanel" runat="server" ChildrenAsTriggers="true">
        <ContentTemplate>
            

            <div class="popup-Title">
                <asp:Label ID="PopUpTitle" runat="server" Text="<%$ Resources:Resource, HELPER_WINDOW_POPUP_TITLE %>"></asp:Label>
            </div>

            <div class="popup-Content">
                <div class="popup-Description" style="width: 130px;">
                    <b>                   
                        <asp:Label ID="DescriptionLabel" runat="server" style="font-family: robotoregular; font-size: 16px" Text="<%$ Resources:Resource, OPTIONS %>"></asp:Label>
                    </b>
                </div>
                <div class="popup-Right HelperPopUpDropDownPanel">
                    <asp:DropDownList ID="PopUpDropDown" runat="server" Width="300px" class="DropDownPopUp"></asp:DropDownList>
                </div>
            </div>

        </ContentTemplate>
        <Triggers>
            <asp:AsyncPostBackTrigger ControlID="PopUpDropDown" EventName="SelectedIndexChanged" />
        </Triggers>
    </asp:UpdatePanel>
   
    <div class="popup-Button-Container">
        <div class="popup-Save" runat="server"> 
            <uc:Button ID="SaveClicked" runat="server" Color="Green" Width="105" OnClientClick="SaveHelper(); return false;" Text="<%$ Resources:Resource, BUTTON_APPLY %>" Tooltip="<%$ Resources:Resource, BUTTON_APPLY_SELECTED_VALUE %>" />
        </div>
        <div class="popup-Cancel" runat="server">
            <uc:Button ID="DiscardClicked" runat="server" Color="Red" Width="105" OnClientClick="CloseHelper(); return false;" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CANCEL %>" Tooltip="<%$ Resources:Resource, CLOSE %>" />
        </div>
    </div>
</asp:Panel>
