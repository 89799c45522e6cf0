<%@ Control Language="C#" AutoEventWireup="true" CodeFile="DashboardWidgetPopupCreate.ascx.cs" Inherits="Panels_Computer_Dashboard_DashboardWidgetPopupCreate" %>
<%@ Register Src="~/UserControls/NewSlider.ascx" TagPrefix="uc" TagName="NewSlider" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>

<div class="col-12">
       <div class="clearMediumSpace"></div>

    <div class="w-100 inline-center">
        <div id="IconDiv" runat="server"></div>
        
           <div class="clearMediumSpace"></div>

        <div>
            <asp:Label ID="DisplayNameLabel" runat="server" CssClass="font-30"></asp:Label>
        </div>
        
        <div class="clearLargeSpace"></div>

            <asp:Label runat="server" Text="<%$ Resources:Resource, DISPLAY_NAME %>"></asp:Label>
                <div class="clearsmallSpace"></div>
              <asp:TextBox ID="DisplayNameTextBox" runat="server" CssClass="displayNameTxt" ClientIDMode="Static" Width="260px"></asp:TextBox>
        
        <div class="clearLargeSpace"></div>
        
        <asp:Panel ID="PrioPanel" runat="server" CssClass="inline-center w-100">
            <asp:Label runat="server" Text="<%$ Resources:Resource, DISPLAY_PRIORITY %>"></asp:Label>
              <div class="clearsmallSpace"></div>

            <asp:DropDownList ID="PriorityDropdown" runat="server" style="width: 175px">
                <asp:ListItem Value="0" Text="<%$ Resources:Resource, PRIORITY_NOT_SET %>"></asp:ListItem>
                <asp:ListItem Value="1" Text="<%$ Resources:Resource, PRIORITY_HIGHEST %>"></asp:ListItem>
                <asp:ListItem Value="2" Text="<%$ Resources:Resource, PRIORITY_VERY_HIGH %>"></asp:ListItem>
                <asp:ListItem Value="3" Text="<%$ Resources:Resource, PRIORITY_HIGH %>"></asp:ListItem>
                <asp:ListItem Value="4" Text="<%$ Resources:Resource, PRIORITY_MIDDLE %>"></asp:ListItem>
                <asp:ListItem Value="5" Text="<%$ Resources:Resource, PRIORITY_LOW %>"></asp:ListItem>
                <asp:ListItem Value="6" Text="<%$ Resources:Resource, PRIORITY_VERY_LOW %>"></asp:ListItem>
                <asp:ListItem Value="7" Text="<%$ Resources:Resource, PRIORITY_LOWEST %>"></asp:ListItem>
            </asp:DropDownList>
        </asp:Panel>
        
        <div class="clearLargeSpace"></div>

        <asp:Panel ID="MobilePanel" runat="server" CssClass="inline-center w-100">
            <div class="clearsmallSpace"></div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, DISPLAY_FROM_SCREENSIZE %>"></asp:Label>
            <div>
            <div>
            <uc:NewSlider runat="server" ID="visibility" Identifier="visibilitySlider" Min="0" Max="4" FunctionOnChange="changedVisibility" HideToolTip="true" PostBackUrl="disabled" DontAutoShow="false" StepSize="1" Value="0" PostbackInterval="0" Type="Left" />
            </div>
            </div>
        </asp:Panel>
        
        <div class="clearLargeSpace"></div>

    </div>
    
    <div class="w-100 inline-center">
        <div class="mr-3" style="width: 50px">
            <uc:BootstrapButton runat="server" ID="Create" Icon="tmi-ok" IconSize="20" Height="40" IconColor="green" Text="" ClientClick="createWidgetElement($(this))" />
        </div>
         <div class="" style="width: 50px">
            <uc:BootstrapButton runat="server" ID="Back" Icon="tmi-cancel" IconSize="18" Height="40" IconColor="red" Text="" ClientClick="resetPopup(true)" />
        </div>
    </div>
</div>
