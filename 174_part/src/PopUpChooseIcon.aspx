<%@ Page MasterPageFile="~/MasterPages/PopUpMain.master" Language="C#" AutoEventWireup="true" Debug="true" CodeFile="PopUpChooseIcon.aspx.cs" Inherits="Panels_Computer_Assistants_Common_PopUpChooseIcon" %>

<asp:Content ID="Content2" ContentPlaceHolderID="head" runat="server">
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderID="title" runat="Server">Icons</asp:Content>
<asp:Content ID="Content4" ContentPlaceHolderID="content" runat="Server">
    
    <cc1:ImageChooser runat="server" />

    <div id="Div1" runat="server" style="position:absolute;bottom:10px;right:55px">
        <cc:Button ID="ButtonOk" runat="server" Color="Green" Symbol="tmi-ok" Width="40" Height="40" OnClientClick="return parent.saveAndHideIconChooser($('#imagepicker').find(':selected').text());" Tooltip='<%$ Resources:Resource,SAVE_AND_CLOSE %>' />
    </div>
    <div id="Div2" runat="server" style="position:absolute;bottom:10px;right:10px">
        <cc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" SymbolSize="14" Width="40" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Tooltip='<%$ Resources:Resource,CLOSE %>' />
    </div>
</asp:Content>
