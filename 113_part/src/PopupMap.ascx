<%@ Control Language="C#" AutoEventWireup="true" CodeFile="PopupMap.ascx.cs" Inherits="Panels_Computer_Assistants_Rooms_PopupMap" %>
<div class="col-12">
    <div class="w-100">
        <asp:Label ID="mapTitle" runat="server" style="text-decoration: underline" CssClass="font-20"></asp:Label>

    </div>
    <div class="clearsmallSpace"></div>
    <asp:PlaceHolder ID="RoomPlaceHolder" runat="server"></asp:PlaceHolder>
    <div class="clearsmallSpace"></div>
</div>
