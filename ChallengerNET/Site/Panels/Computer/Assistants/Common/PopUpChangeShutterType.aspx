<%@ Page MasterPageFile="~/MasterPages/PopUpMain.master" Language="C#" AutoEventWireup="true" Debug="true" Inherits="Panels_Computer_Assistants_Common_PopUpChangeShutterType" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="cc" TagName="Button" %>
<%-- 174_part/src/PopUpChangeShutterType.aspx with the registration of its cc:Button, which it names without one. --%>

<asp:Content ID="Content1" ContentPlaceHolderID="title" runat="Server">
    <asp:PlaceHolder ID="PlaceHolderTitle" runat="server"></asp:PlaceHolder>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="Server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource,CONFIG_SHUTTER_TYPE %>"></asp:Label> 
                </b></td><td><asp:Literal ID="LiteralOldShutterTyp" runat="server"></asp:Literal></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource,CHANGE %>"></asp:Label> 
                </b></td><td><asp:ListBox ID="ListBoxShutterType" runat="server" Width="200px" Rows="1" SelectionMode="Single"></asp:ListBox></td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:120px">
            <cc:Button ID="ButtonChange" runat="server" Color="Green" Width="105" Height="40" Text='<%$ Resources:Resource,BUTTON_CHANGE %>' Tooltip='<%$ Resources:Resource,BUTTON_CHANGE_TOOLTIP %>' OnClick="ButtonChangeClicked" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <cc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Text='<%$ Resources:Resource,BUTTON_CLOSE %>' Tooltip='<%$ Resources:Resource,BUTTON_CLOSE %>' />
        </div>
</asp:Content>
