<%@ Page Language="C#" MasterPageFile="~/Pages/Popup.master" AutoEventWireup="true" CodeFile="PopUpNewMap.aspx.cs" Inherits="Panels_Computer_Map_PopUpNewMap" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentMainArea" runat="server">
    Create new map
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentSubArea" runat="server">
    <asp:TextBox ID="TextBoxMapName" runat="server" Width="120px"></asp:TextBox><asp:RequiredFieldValidator ID="reqName"
        runat="server" ControlToValidate="TextBoxMapName" ErrorMessage="Required" SetFocusOnError="True"></asp:RequiredFieldValidator>
    <asp:TextBox ID="TextBoxDescription" runat="server" Width="300px"></asp:TextBox>
    <asp:CustomValidator ID="cusCustom" runat="server" ErrorMessage="Already exists" OnServerValidate="CustomValidation"></asp:CustomValidator>
    <div class="ButtonsPopup" runat="server">
        <uc:Button ID="ButtonSave" runat="server" Color="Green" Text="Save" OnClick="ButtonSaveClicked" Width="105" Tooltip="Save new map using specified name" />
    </div>
    <div class="ButtonsPopup" runat="server">
        <uc:Button ID="ButtonClose" runat="server" Color="Blue" Text="Close" Width="105" OnClientClick="javascript: window.close();" Tooltip="Return to main window" CausesValidation="False" />
    </div>
</asp:Content>
