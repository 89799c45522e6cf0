<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Statistics_CsvPickerValueControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<div class="CsvValueContainer">
    <div class="csvValueTitleDiv">
        <asp:Label ID="CsvValueTitle" runat="server" />
    </div>
    <div class="csvValueColumnTitle">
        <asp:Label ID="CsvColumnTitle" runat="server" />
    </div>
    <div class="right-Button newConfig">
        <asp:Button ID="newEditButtonClick" runat="server" style="display: none" OnClick="ConfigButton_OnClick" />
        <div class="NewEditButton" onclick="document.getElementById('<%= newEditButtonClick.ClientID %>').click()"></div>
    </div>
    <uc:Button ID="ButtonDeleteCsvValue" runat="server" Color="Red" Height="40" Width="40" Symbol="tmi-trash" OnClick="ButtonDeleteCsvValue_OnClick" />
</div>
