<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MapEntry.ascx.cs" Inherits="Panels_Computer_Assistants_Rooms_MapEntry" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>

<div class="mainMapDiv">
    <div class="inline-center">
        <div class="col-12 m-0 p-0 mt-3 mb-3 mapEntryDiv">
            <uc1:BootstrapButton runat="server" ID="ButtonShowHideRooms" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" Text="" ClientClick="toogleRoomView($(this));" />
        </div>
    </div>

    <div class="roomContainer initial-hidden b-bot-1-gray">

        <asp:UpdatePanel ID="MapUpdatePanel" runat="server" UpdateMode="Conditional">
            <ContentTemplate>


                <div class="clearsmallSpace"></div>
                <div class="col-12">
                    <asp:PlaceHolder ID="RoomPlaceHolder" runat="server"></asp:PlaceHolder>

                    <div class="clearsmallSpace"></div>

                    <div style="height: 45px">
                        <div class="align-left mt-1">
                            <asp:TextBox ID="NewRoomTextBox" runat="server" CssClass="newRoomTextBox" Width="200px" placeholder="<%$ Resources:Resource, CONFIG_ROOM_ADD_NEW_ROOM %>"></asp:TextBox>
                        </div>
                        <div class="align-left ml-2 addDiv">
                            <asp:Button ID="HiddenAddNewRoomBtn" runat="server" CssClass="hiddenAddNewRoomBtn" style="display: none !important" OnClick="AddNewRoomBtn_OnClick" />
                            <uc1:BootstrapButton runat="server" ID="AddNewRoom" Icon="tmi-plus" Width="45" IconSize="20" Text="" ClientClick="$(this).closest('.addDiv').find('.hiddenAddNewRoomBtn').click()" />
                            
                        </div>
                    </div>
                </div>


            </ContentTemplate>
        </asp:UpdatePanel>
    </div>

    <div class="clearMediumSpace"></div>
</div>
