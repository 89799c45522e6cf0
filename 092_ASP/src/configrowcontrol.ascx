<%@ Control Language="C#" AutoEventWireup="true" CodeFile="configrowcontrol.ascx.cs" Inherits="UserControls_Config_ConfigRowControl" %>

<tr>
    <td id="TdTitle" runat="server"><span style="font-weight:bold"><asp:Literal ID="LiteralTitle" runat="server" /></span><br />
        <span style="font-size:x-small"><asp:Literal ID="LiteralSubtitle" runat="server" /></span>
        <div style="float:right;bottom:5px">
            <asp:PlaceHolder ID="PlaceHolderHeader" runat="server" />
        </div>
    </td>
    <td style="border:0" />
    <td id="TdContent" runat="server">
        <asp:PlaceHolder ID="placeHolderContent" runat="server" />
    </td>
</tr>
