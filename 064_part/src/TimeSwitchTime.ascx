<%@ Control Language="C#" AutoEventWireup="true" CodeFile="TimeSwitchTime.ascx.cs" Inherits="mobile_Assistants_Timeswitch_TimeSwitchTime" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>

<div class="col-xs-12 p-0 mt-3 mb-3 noselect">
    
    <div class="hiddenIndex">
        <asp:HiddenField ID="hiddenFieldIndex" runat="server" />
    </div>
   <div class="hiddenName">
        <asp:HiddenField ID="hiddenFieldName" runat="server" />
    </div>

    <div class="col-xs-10 p-0">
        <uc1:BootstrapButton runat="server" ID="timeBtn" ClientClick="LoadTimeSwitchTimePopUp($(this));" IconY="6" IconX="15" Text="" />
    </div>
    <div class="col-xs-2 pr-0">
        <uc1:BootstrapButton runat="server" ID="DeleteBtn" Color="red" Icon="tmi-cancel" ClientClick="DeleteTimeEntry($(this));" IconSize="12" Text="" />
    </div>

</div>
