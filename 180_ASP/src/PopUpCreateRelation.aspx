<%@ Page Language="C#" AutoEventWireup="true" CodeFile="PopUpCreateRelation.aspx.cs" Inherits="Panels_Computer_Map_PopUpCreateRelation" MasterPageFile="~/MasterPages/PopUpMain.master" meta:resourcekey="PageResource1" %>

<%@ Register src="~/UserControls/Button.ascx" tagname="Button" tagprefix="uc1" %>

<%@ Register src="~/UserControls/Config/BoolControl.ascx" tagname="BoolControl" tagprefix="uc2" %>

<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="Server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td style="width:100px">
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_CREATE_REALTION_FROM %>" meta:resourcekey="Label3Resource1"></asp:Label> 
                    </b>
                </td>
                <td>
                    <asp:Image ID="ImageSmartIconRelationFrom" runat="server" meta:resourcekey="ImageSmartIconRelationFromResource1" />
                    <asp:Label ID="LabelRelationFrom" runat="server" ReadOnly="True" 
                        Width="300px" meta:resourcekey="LabelRelationFromResource1"></asp:Label>
                </td>
            </tr>
            <tr>
                <td>
                    <b>
                       <asp:Label runat="server" 
                           Text="<%$ Resources:Resource, POPUP_CREATE_REALTION_TO %>" 
                           meta:resourcekey="Label6Resource1"></asp:Label>   
                    </b>
                </td>
                <td>
                    <asp:Image ID="ImageSmartIconRelationTo" runat="server" meta:resourcekey="ImageSmartIconRelationToResource1" />
                    <asp:Label ID="LabelRelationTo" runat="server" ReadOnly="True" 
                        Width="300px" meta:resourcekey="LabelRelationToResource1"></asp:Label>
                </td>
            </tr>
            <tr id="tr_what" runat="server">
                <td>
                    <b><asp:Label ID="LabelWhat" runat="server" meta:resourcekey="LabelWhatResource1">
                            <asp:Label runat="server" 
                                Text="<%$ Resources:Resource, POPUP_CREATE_REALTION_WHAT %>" 
                                meta:resourcekey="Label9Resource1"></asp:Label>
                        </asp:Label></b>
                </td>
                <td>
                    <asp:ListBox ID="ListBoxWhat" runat="server" Rows="1" 
                        SelectionMode="Single" Width="400px" AutoPostBack="True" 
                        onselectedindexchanged="ListBoxWhat_OnSelectedIndexChanged" 
                        meta:resourcekey="ListBoxWhatResource1"></asp:ListBox>
                </td>
            </tr>
            <tr id="tr_when" runat="server">
                <td>
                    <b><asp:Label ID="LabelWhen" runat="server" meta:resourcekey="LabelWhenResource1">
                            <asp:Label runat="server" 
                                Text="<%$ Resources:Resource, POPUP_CREATE_REALTION_WHEN %>" 
                                meta:resourcekey="Label13Resource1"></asp:Label>
                        </asp:Label></b>
                </td>
                <td>
                    <asp:ListBox ID="ListBoxWhen" runat="server" Rows="1" 
                        SelectionMode="Single" Width="400px" AutoPostBack="True" 
                        meta:resourcekey="ListBoxWhenResource1"></asp:ListBox>
                </td>
            </tr>
            <tr id="tr_localfunction" runat="server">
                <td>
                    <b><asp:Label ID="LabelLocalFunction" runat="server" meta:resourcekey="LabelLocalFunctionResource1">
                            <asp:Label runat="server" 
                                Text="<%$ Resources:Resource, CONFIG_IS_LOCAL_FUNCTION %>" 
                                meta:resourcekey="Label17Resource1"></asp:Label>
                        </asp:Label></b></td>
                <td>
                    <uc2:BoolControl ID="BoolLocalFunction" runat="server" CausesValidation="False" 
                        BoolValue="True" OnText="<%$ Resources:Resource, CHOICE_YES %>" 
                        OffText="<%$ Resources:Resource, CHOICE_NO %>" meta:resourcekey="BoolLocalFunctionResource1" />
                    <asp:Label ID="LabelLocalFunctionDesc" runat="server" 
                        Text="<%$ Resources:Resource, CONFIG_IS_LOCAL_FUNCTION_DESC %>" 
                        meta:resourcekey="LabelLocalFunctionDescResource1"></asp:Label>    
                </td>
            </tr>
            <tr id="tr_action" runat="server">
                <td>
                    <b><asp:Label ID="LabelAction" runat="server" meta:resourcekey="LabelActionResource1" ForeColor="Red">
                            <asp:Label runat="server" 
                                Text="<%$ Resources:Resource, CONFIG_IS_ACTION %>" 
                                meta:resourcekey="Label21Resource1"></asp:Label>
                        </asp:Label></b>
                </td>
                <td>
                    <asp:ListBox ID="ListBoxAction" runat="server" Rows="1" 
                        SelectionMode="Single" Width="400px" CausesValidation="False" 
                        meta:resourcekey="ListBoxActionResource1"></asp:ListBox>
                </td>
            </tr>
            <tr>
                <td colspan="2"><asp:CustomValidator ID="cusCustom" runat="server" Width="400px" 
                        onservervalidate="CustomValidation" meta:resourcekey="cusCustomResource1" >
                    </asp:CustomValidator></td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:55px">
            <uc1:Button ID="ButtonSave" runat="server" Color="Green" Symbol="tmi-ok" 
                Width="40" Height="40" onclick="ButtonSaveClicked" meta:resourcekey="ButtonSaveResource1" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <uc1:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" 
                Width="40" Height="40" OnClientClick="parent.hideMainPopUp();" 
                causesValidation="False" SymbolSize="14" 
                Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" 
                meta:resourcekey="ButtonCloseResource1" />
        </div>
</asp:Content>

<asp:Content ContentPlaceHolderID="title" runat="Server">
    <asp:Label runat="server" 
        Text="<%$ Resources:Resource, POPUP_CREATE_REALTION_TITLE %>" 
        meta:resourcekey="Label1Resource1"></asp:Label> 
</asp:Content>
