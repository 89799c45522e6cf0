<%@ Control Language="C#" AutoEventWireup="true" CodeFile="SharingEntryControl.ascx.cs" Inherits="Panels_Computer_Assistants_Sharing_SharingEntryControl" %>
<asp:UpdatePanel runat="server" UpdateMode="Conditional">
    <ContentTemplate>

        <div class="clearXSmallSpace"></div>

        <div class="b-bot-1-gray">

            <div class="col-xs-12 col-sm-7 pl-0 mt-2" style="height: 40px">
                <div class="text-ellipsis">
                    <asp:Label ID="DescriptionLabel" runat="server"></asp:Label>
                </div>
                <div id="entryNameDiv" runat="server" class="text-ellipsis">
                    <asp:Label ID="EntryNameLabel" runat="server" CssClass="font-10"></asp:Label>
                </div>
            </div>

            <asp:PlaceHolder ID="ApiShareBoolPlaceHolder" runat="server"></asp:PlaceHolder>

            <div class="clearsmallSpace"></div>
        </div>
    </ContentTemplate>
</asp:UpdatePanel>
