<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" Inherits="Panels_Computer_Map_PopUpGroup" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- The plainest markup PopUpGroup.aspx.cs (180) needs: the group's name, its 4 x 4 cells (li<y>_<x>),
     the fields the page's script fills (cells "<path>|li<y>_<x>;", trash "<path>;") and the Ok button. --%>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:TextBox ID="TextBoxGroupName" runat="server" />
    <asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" />
    <ul id="UlContainer" runat="server">
            <li id="li0_0" runat="server"></li>
            <li id="li0_1" runat="server"></li>
            <li id="li0_2" runat="server"></li>
            <li id="li0_3" runat="server"></li>
            <li id="li1_0" runat="server"></li>
            <li id="li1_1" runat="server"></li>
            <li id="li1_2" runat="server"></li>
            <li id="li1_3" runat="server"></li>
            <li id="li2_0" runat="server"></li>
            <li id="li2_1" runat="server"></li>
            <li id="li2_2" runat="server"></li>
            <li id="li2_3" runat="server"></li>
            <li id="li3_0" runat="server"></li>
            <li id="li3_1" runat="server"></li>
            <li id="li3_2" runat="server"></li>
            <li id="li3_3" runat="server"></li>
    </ul>
    <asp:HiddenField ID="HiddenFieldData" runat="server" />
    <asp:HiddenField ID="HiddenFieldTrash" runat="server" />
    <div style="position:absolute;bottom:0px;right:0px">
        <uc:Button ID="ButtonOk" runat="server" Color="Green" Width="50" Text="Ok" OnClick="ButtonOkClicked" />
    </div>
</asp:Content>
