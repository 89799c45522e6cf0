<%@ Control Language="C#" AutoEventWireup="true" CodeFile="GraphicControl.ascx.cs" Inherits="Panels_Computer_Assistants_Statistics_GraphicControl" %>
<asp:Panel ID="MainDiv" runat="server" CssClass="mainDivClass">

    <div class="right-Button newConfig">
        <asp:Button ID="newEditButtonClick" runat="server" style="display: none" OnClick="ConfigButton_OnClick" />
        <div class="NewEditButton" onclick="document.getElementById('<%= newEditButtonClick.ClientID %>').click()"></div>
    </div>

    <div class="mainPageImagePanel" onclick="document.getElementById('<%= ImageButton.ClientID %>').click()">
        <div class="imageContainer" onclick="document.getElementById('<%= ImageButton.ClientID %>').click()">
            <asp:Button ID="ImageButton" runat="server" Height="100px" Width="100px" style="display: none" OnClick="ImageButton_OnClick" />
            <asp:Image ID="Image" runat="server" />
        </div>
    </div>

    <div class="mainPageLabelContainer">
        <asp:Label ID="LabelName" runat="server" CssClass="mainPageLabel" />
    </div>

</asp:Panel>
