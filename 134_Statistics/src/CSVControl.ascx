<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CSVControl.ascx.cs" Inherits="Panels_Computer_Assistants_Statistics_CSVControl" %>
<asp:Panel ID="MainDiv" runat="server" CssClass="mainDivClass">


    <div class="right-Button newConfig">
        <asp:Button ID="newEditButtonClick" runat="server" style="display: none" OnClick="ConfigButton_OnClick" />
        <div class="NewEditButton" onclick="document.getElementById('<%= newEditButtonClick.ClientID %>').click()"></div>
    </div>

    <div class="mainPageCSVPanel" onclick="document.getElementById('<%= ImageButton.ClientID %>').click()">


        <div class="csvImageContainer" onclick="document.getElementById('<%= ImageButton.ClientID %>').click()">
            <asp:Button ID="ImageButton" runat="server" style="display: none" OnClick="ImageButton_OnClick" />
            <asp:Image ID="Image" runat="server" Width="100px" Height="100px" />
        </div>
    </div>

    <div class="mainPageLabelContainer">
        <asp:Label ID="LabelName" runat="server" style="font-family: robotolight" />
    </div>

</asp:Panel>
