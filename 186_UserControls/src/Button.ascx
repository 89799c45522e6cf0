<%@ Control Language="C#" AutoEventWireup="true" CodeFile="Button.ascx.cs" Inherits="UserControls_Button" %>

<div>
    <div>
        <asp:Label ID="LabelAnzeige" onClick="<%=OnClick %>" Style="
            pointer-events: none;
            position:absolute;
            top:0;
            left:0;
            width:40px;
            text-align:center;
            margin-left:-5px;
            margin-top:-12px;
            z-index:1;
        " runat="server">
            
        </asp:Label>
        <asp:Button ID="ButtonClick" Style="
            -webkit-filter: drop-shadow(20px 10px 14px black); /* Safari 6.0 - 9.0 */
            filter: drop-shadow(15px 8px 8px black); /* Standard syntax (must be last) */
        " CssClass="<%= Class %>" OnClick="ButtonClick_Click" OnClientClick="<%=OnClick %>" OnInit="ButtonClick_Init" runat="server" Height="40px" width="40px"  ToolTip="<%# this.Tooltip %>">
        </asp:Button>
