<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Security_SetSecurity" CodeFile="SetSecurity.aspx.cs" ValidateRequest="false" %>

<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label class="font-20" ID="Title" runat="server" Text="<%$ Resources:Resource, CONFIG_SECURITY_SETTINGS %>"></asp:Label>
        <div class="w-100 m-3 gradientLine-long"></div>
    </div>
    <div class="clearMediumSpace"></div>

    <div class="content" style="margin:10px;width:550px">
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SECURITY_SET_SECURITY_LEVEL %>"></asp:Label> <br/><br/>
        <uc:Button ID="ButtonSecLevel0" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-0" SymbolColor="CCCCCC" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel1" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-1" SymbolColor="8080FF" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel2" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-2" SymbolColor="0080FF" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel3" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-3" SymbolColor="00C8C8" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel4" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-4" SymbolColor="00FF80" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel5" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-5" SymbolColor="00FF00" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel6" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-6" SymbolColor="80FF00" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel7" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-7" SymbolColor="FFFF00" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel8" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-8" SymbolColor="FF8000" SymbolSize="50" PressColor="999999" runat="server" />
        <uc:Button ID="ButtonSecLevel9" Type="Press" Width="90" Height="90" onclick="ButtonSecLevelClicked" Symbol="tmi-lock-9" SymbolColor="FF0000" SymbolSize="50" PressColor="999999" runat="server" />

        <div id="DivLockScreen" runat="server">
            <div style="width:100px;height:auto;display:inline-block;"></div>
            <br/><br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SECURITY_LOCK_SCREEN %>"></asp:Label> <br/><br/>
            <div>
                <uc:Button ID="ButtonLockScreen" Type="Press" Width="90" Height="90" Symbol="tmi-screen-lock" SymbolSize="50" Tooltip="<%$ Resources:Resource, CONFIG_SECURITY_LOCK_SCREEN %>" onclick="ButtonLockScreenClicked" runat="server" />
            </div>
        </div>

        <div id="DivConfig" runat="server">
            <br/><br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIGURATION %>"></asp:Label> <br/><br/>
            <div>
                <uc:Button ID="ButtonConfigUserLevels" Type="Press" Width="150" Height="50" Text="<%$ Resources:Resource, BUTTON_USER_RIGHTS %>" onclick="ButtonConfigUserLevelsClicked" runat="server" />
                <uc:Button ID="ButtonPasswords"  Type="Press" Width="150" Height="50" Text="<%$ Resources:Resource, BUTTON_PASSWORDS %>" onclick="ButtonPasswordsClicked" runat="server" />
            </div>
        </div>
    </div>

</asp:Content>
