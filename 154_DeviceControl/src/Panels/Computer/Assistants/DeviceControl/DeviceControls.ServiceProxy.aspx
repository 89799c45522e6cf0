<%@ Page Language="C#" MasterPageFile="~/MasterPages/Frame.master" AutoEventWireup="true" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <form id="form1">
                
        
        
        <asp:ScriptManagerProxy ID="ScriptManagerProxy1" runat="server">
        <Services>
            <asp:ServiceReference Path="Devices.asmx" />
        </Services>
    </asp:ScriptManagerProxy>
    </form>
</asp:Content>
