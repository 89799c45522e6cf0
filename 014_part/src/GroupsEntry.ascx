<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="GroupsEntry.ascx.cs" Inherits="Panels_Computer_Assistants_Groups_GroupsEntry" %>
<asp:Panel ID="DivMain" runat="server" class="groups-entry">
    <div class="clientSelectedDiv">
        <asp:HiddenField ID="HiddenFieldClientSelected" runat="server" ViewStateMode="Enabled" EnableViewState="true" />

    </div>
    <asp:Panel ID="leftPanel" runat="server" class="Left">
        <asp:Label ID="LabelDesc" runat="server" CssClass="group-EntryDescription" />
        <div class="group-EntryNameContainer">
            <asp:Label ID="LabelName" runat="server" CssClass="group-EntryName" />
        </div>
    </asp:Panel>

    <div class="Right">
        <asp:PlaceHolder ID="CheckBoxPlaceHolder" runat="server" />
    </div>

    <div style="clear: both"></div>
</asp:Panel>
