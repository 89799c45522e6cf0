<%@ Control Language="C#" AutoEventWireup="true" CodeFile="Button.ascx.cs" Inherits="UserControls_Button" %>

<asp:PlaceHolder ID="ButtonType" runat="server">
    <div runat="server" onClick="TogglePushButton(this);"
        class='<%# (Toggle.Value == "0") ? "toggle-push-button-off" : "toggle-push-button-on" %>' oncontextmenu="return false;">
        
        <!-- 2-colors -->
        <asp:HiddenField ID="ColorLight" runat="server" />
        <asp:HiddenField ID="ColorDark" runat="server" />
        <asp:HiddenField ID="BackgroundLight" runat="server" />
        <asp:HiddenField ID="BackgroundDark" runat="server" />
        
        <asp:HiddenField ID="Toggle" runat="server" />

        <asp:UpdatePanel ID="AltavioUpdatePanel" runat="server" UpdateMode="Conditional" ChildrenAsTriggers="true" >
            
            <ContentTemplate>
    
                <table runat="server" style='<%# "width:" + Width + "px;height:" + Height + "px" %>'><tr><td>
                    
                    <span runat="server" visible='<%# Text != "" %>'>                           
                        <asp:Label runat="server" Style='<%# "font-size:" + TextSize + "px" %>'
                            CssClass='<%# "ToggleButtonText" + (Toggle.Value == "0" ? "Off" : "On") %>'>

                            <%# Text %>

                        </asp:Label>
                    </span>

                    <span runat="server" visible='<%# Text == "" && Symbol != "" %>'>
                        <span class="<%# Symbol %>" style='<%# "font-size:" + ImageSize + "px"%>'
                            runat="server" Visible='<%# Symbol.Split(new char[]{'.'}).Length == 1 || (Symbol.Split(new char[]{'.'})[1] != "png") %>'>
                        </span>
                        <span runat="server" Visible='<%# Symbol.Split(new char[]{'.'}).Length == 2 && Symbol.Split(new char[]{'.'})[1] == "png" %>' >
                            <%# "<img src='" + Symbol + "' style='width:" + ImageSize + "px;height:" + ImageSize + "px' />" %>
                        </span>
                    </span>
                
                </td></tr>
                </table>
                
            </ContentTemplate>

        </asp:UpdatePanel>

    </div>
</asp:PlaceHolder>

<asp:Button runat="server" Visible="false" OnClick="ButtonClick" />
<asp:Button runat="server" Visible="false" OnClick="ButtonToggleChange" />
