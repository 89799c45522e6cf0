<%@ Control Language="C#" CodeBehind="FunctionPicker.ascx.cs" Inherits="UserControls_FunctionWizard_FunctionPicker" EnableViewState="true" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<div class="menuPopup" style="height: 600px;z-index: 20000">
<asp:Panel runat="server" BackColor="#002233" BorderWidth="2px" Width="100%" ForeColor="White" BorderColor="#2A2A2A" EnableViewState="false" style="padding: 4px; margin: 4px; overflow: auto">

<asp:Menu ID="Menu1" runat="server" CssClass="menu" Width="60px" Height="45px" Orientation="Horizontal" StaticTopSeparatorImageUrl="~/Theme/Symbols/Assistant/empty.png" StaticEnableDefaultPopOutImage="false" OnMenuItemClick="Menu1_MenuItemClick">
    <Items>
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-lightblup&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=dimmer" Text=" " Selected="true" Value="0" ToolTip="<%$ Resources:Resource, HOUSEBASE_TYPE_DIMMER_LONG %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-power&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Relais" Text=" " Value="1" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_RELAIS %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-shutter-3&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Shutter" Text=" " Value="2" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_SHUTTER %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-cool&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Temp" Text=" " Value="3" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_MESSUREMENTS %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-whiteware-tumbler&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Whiteware" Text=" " Value="4" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_DEVICES %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-t&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Operation" Text=" " Value="5" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_OPERATION %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-sound&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Audio" Text=" " Value="6" ToolTip="<%$ Resources:Resource, AUDIO %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-tv&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Video" Text=" " Value="7" ToolTip="<%$ Resources:Resource, VIDEO %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-linewatch&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Time" Text=" " Value="8" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_TIME %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-bell&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Alarm" Text=" " Value="9" ToolTip="<%$ Resources:Resource, CONFIG_ALARM %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-camera-video&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Camera" Text=" " Value="10" ToolTip="<%$ Resources:Resource, HOUSEBASE_TYPE_CAMERA_LONG %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-lock-closed&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Access" Text=" " Value="11" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_ACCESS %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-envelope-closed&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Message" Text=" " Value="12" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_MESSAGING %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-edit&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Log" Text=" " Value="13" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_LOG %>" />
        <asp:MenuItem ImageUrl="/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=tmi-settings&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=Special" Text=" " Value="14" ToolTip="<%$ Resources:Resource, ASSISTANT_CATEGORY_SPECIAL %>" />
    </Items>
</asp:Menu>


<asp:MultiView ID="MultiView1" runat="server" ActiveViewIndex="0">
<asp:View ID="Dimmer" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="Dimmers" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForDimmer" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>

            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Relais" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="relaises" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForRelais" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Shutter" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="Shutters" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForShutter" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Temp" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="temps" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForTemp" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Whiteware" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="whitewares" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForWhiteware" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Operation" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="operations" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForOperation" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Audio" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="audios" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForAudio" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Video" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="videos" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForVideo" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Time" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="Times" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForTime" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Alarm" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="alarms" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForAlarm" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Camera" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="Cameras" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForCamera" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Access" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="Accesses" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForAccess" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Message" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="messages" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForMessage" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
<asp:View ID="Log" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="logs" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForLog" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>


<asp:View ID="Special" runat="server">
    <table width="100%">
        <tr valign="top">
            <td class="TabArea" style="width: 100%">
                <asp:Panel ID="specials" runat="server" CssClass="menuTabView">
                    <br/>
                    <asp:Panel runat="server" HorizontalAlign="Justify" style="display: inline-block; margin-left: 20px;">
                        <asp:PlaceHolder ID="PlaceHolderForSpecial" runat="server"></asp:PlaceHolder>
                    </asp:Panel>
                </asp:Panel>
            </td>
        </tr>
    </table>
</asp:View>
</asp:MultiView>

<div class="functionPickerAbortContainer" style="text-align: right; margin-right: 10px; margin-bottom: 10px;">
    <uc:Button ID="Cancel" runat="server" Color="Red" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_CANCEL %>" OnClick="Cancel_OnClick" />
</div>
</asp:Panel>
</div>
