<%@ Control Language="C#" AutoEventWireup="true" CodeFile="DashboardWidget.ascx.cs" Inherits="Panels_Computer_Dashboard_DashboardWidget" %>
<div id="widgetPanel" runat="server" class="col-12 col-sm-6 col-md-4 col-lg-3 pt-2 pb-2 align-left noselect widget">
    <div class="w-100 pl-3 pr-3 pb-2 inline-center widgetContainer">

        <div class="w-100 pt-3 inline-center">
            <div id="typeIcon" runat="server" class="widgetIcon"></div>
            <div class="w-80 text-center text-ellipsis" style="">
                <asp:Label ID="WidgetLabel" runat="server" Text="Platzhalter Text"></asp:Label>
            </div>
            <div id="DeleteBtn" runat="server" class="tmi-cancel text-center widgetDeleteBtn"></div>
        </div>

        <div class="w-100 widgedSeperationLine"></div>

        <div id="HasRightPanel" runat="server" class="w-100 inline-center" style="position: absolute; bottom: 5px; left: 0px; z-index: 5">
            <div class="w-100 pl-5 pr-5" style="height: 85px; background-color: black; background-color: rgba(10, 10, 10, 0.6); border-radius: 5px;">
                <div class="pt-5 w-100 text-center">
                    <asp:Label runat="server" style="color: orangered" Text="<%$ Resources:Resource, MSG_ERR_NOT_ENOUGH_USER_RIGHTS %>"></asp:Label>
                </div>
            </div>
        </div>

        <div id="widgetContent" runat="server" class="widgetContent w-100">
            <asp:PlaceHolder ID="PlaceHolderWidget" runat="server"></asp:PlaceHolder>
        </div>

    </div>
</div>
