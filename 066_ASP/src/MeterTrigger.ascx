<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MeterTrigger.ascx.cs" Inherits="Panels_Computer_Assistants_Metering_MeterTrigger" %>


<div class="meteoTrigger">

    <div class="hiddenTriggerName">
        <asp:HiddenField ID="TriggerName" runat="server" EnableViewState="true" />
    </div>
    <div class="hiddenValueUp">
        <asp:HiddenField ID="ValueUpThreshold" runat="server" EnableViewState="true" />
    </div>
    <div class="hiddenValueDown">
        <asp:HiddenField ID="ValueDownThreshold" runat="server" EnableViewState="true" />
    </div>

    <div id="DivMain" runat="server" class="triggerEntry">

        <asp:Panel ID="upperLimitPanel" runat="server" CssClass="UpperDisabled"></asp:Panel>

        <div class="dragContainer">

            <asp:Panel ID="DragArea" runat="server" CssClass="draggableArea">
                <asp:PlaceHolder ID="PlaceHolderIcons" runat="server"></asp:PlaceHolder>
            </asp:Panel>

        </div>

        <asp:Panel ID="LowerDisPanel" runat="server" CssClass="LowerDisabled"></asp:Panel>

        <div class="configTriggerDiv">
            <div class="configTriggerButton">
                <asp:Button ID="newEditButtonClick" runat="server" style="display: none" OnClick="ConfigButton_OnClick" />
                <div class="NewEditButton" onclick="document.getElementById('<%= newEditButtonClick.ClientID %>').click()"></div>
            </div>
        </div>
    </div>
</div>
