<%@ Page MasterPageFile="~/MasterPages/Bootstrap.master" Language="C#" Culture="auto" UICulture="auto" 
    AutoEventWireup="true" CodeFile="Sharing.aspx.cs" Inherits="PanelsComputerAssistantsSubscriptionSharing" %>

<%@ Register TagPrefix="uc" TagName="SharingApiControl" Src="~/Panels/Computer/Assistants/Sharing/SharingApiControl.ascx" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
    
    <uc:SharingApiControl ID="ShareApiControl" runat="server" Api="Alexa"  />
    
</asp:Content>
