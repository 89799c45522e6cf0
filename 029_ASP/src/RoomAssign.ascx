<%@ Control Language="C#" AutoEventWireup="true" CodeFile="RoomAssign.ascx.cs" Inherits="UserControls_RoomAssign" %>

<div class="RoomAssignDiv">
     <asp:HiddenField ID="HiddenSelectedRoom" runat="server" />
    <div class="saveBtnDiv">
        <asp:Button ID="BtnSaveRoom" runat="server" ClientIDMode="Static" style="display: none" OnClick="OnClick"/>
    </div>

    <div class="align-right roomSelection" style="float:right;margin-right: 30px;">
        <asp:ListBox ID="RoomDropDownList" runat="server" CssClass="roomDropDownList" Width="210px" Rows="1" SelectionMode="Single"></asp:ListBox>
    </div>

    

    <div class="col-12">


        <div class="addNewRoomDiv" id="AddNewRoom" runat="server" style="display: none">
            <div class="clearsmallSpace"></div>
            <div style="float:left;" class="align-left">
                
                <asp:TextBox ID="NewRoomTxtBox" runat="server" CssClass ="NewRoomTxtBox" Width="200px" ClientIDMode="Static"></asp:TextBox>
            </div>
            <div class="tmi-ok green align-left text-center confirmRoom" id="SaveDiv" runat="server" onclick="ClickSave($(this));" style="color:#54B17A; width:20px; background-color: #4F5D65;float:left;border-radius:10px;text-align:center;cursor:pointer;margin-left:10px;"></div>
            <div class="tmi-cancel red align-left text-center cancelNewRoom" id="resetDiv" runat="server" onclick="cancelAddNewRoom($(this));" style="color:#D04545; width:20px;font-size: 14px; padding: 1px; background-color: #4F5D65;float:left;border-radius:10px;text-align:center;cursor:pointer;margin-left:10px;"></div>
        </div>
    </div>
</div>
