<%@ Control Language="C#" AutoEventWireup="true" CodeFile="TokenEntry.ascx.cs" Inherits="Panels_Computer_Assistants_IdentityManagement_TokenEntry" %>

<asp:Panel  CssClass="token-container" runat="server">
    <div style="display: inline-block; margin: 0;border: 1px solid #A3A6BA;border-radius: 10px;font-size: 12px;box-shadow: 0 3px 5px 0 gainsboro;cursor: pointer; width: 100%; line-height:50px; height:50px; vertical-align:middle">
        <div style="margin: 0 15px; float:right">
            <ib:Checkbox ID="EntryActive" runat="server" Checked="false" />
        </div>

        <asp:Label style="padding-left:20px; font-weight: bold; font-size:18px" ID="EntryLabel" runat="server" Text=""></asp:Label>
    </div>  
</asp:Panel>
