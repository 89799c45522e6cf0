<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CSVFileControl.ascx.cs" Inherits="Panels_Computer_Assistants_Statistics_CSVFileControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<div class="csvFileContainer">
    <div class="csvFileLabel">
        <asp:Label ID="LabelFileName" runat="server" />
    </div>

    <div class="csvFileRightButtons">
        <div class="csvFileRightButton">
            <uc:Button ID="ButtonDisplay" runat="server" Color="Blue" Height="40" Width="100" Text="<%$ Resources:Resource, BUTTON_PREVIEW %>" OnClick="ButtonDisplay_OnClick" />
        </div>
        <div class="csvFileRightButton">
            <uc:Button ID="ButtonDownload" runat="server" Color="Green" Height="40" Width="40" Symbol="tmi-arrow-in-bottom" OnClick="ButtonDownload_OnClick" />
        </div>
        <div style="float: left">
            <uc:Button ID="ButtonDelete" runat="server" Color="Red" Height="40" Width="40" Symbol="tmi-trash" OnClick="ButtonDelete_OnClick" />
        </div>
    </div>

</div>
