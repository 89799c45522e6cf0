<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigRowBoolControl.ascx.cs" Inherits="UserControls_Config_ConfigRowBoolControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>

<tr>
    <td id="TdTitle" runat="server" colspan="3" width="700px">
        <div style="position:relative">
            <div style="font-weight:bold"><asp:Literal ID="LiteralTitle" runat="server" /></div>
            <div style="font-size:12px;width:580px"><asp:Literal ID="LiteralSubtitle" runat="server" /></div>
            <div style="position:absolute;right:0px;top:0px">
                <uc:BoolControl ID="Bool" runat="server" />
            </div>
        </div>
    </td>
</tr>
