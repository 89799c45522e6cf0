<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true"
    CodeFile="PopUpAddress.aspx.cs" Inherits="Panels_Computer_Assistants_Common_PopUpAddress" %>

<%@ Register Src="../../../../UserControls/Config/ConfigTabsControl.ascx" TagName="ConfigTabsControl"
    TagPrefix="UC" %>
<%@ Register Src="../../../../UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl"
    TagPrefix="UC" %>
<%@ Register Src="../../../../UserControls/Button.ascx" TagName="CommonButton" TagPrefix="UC" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <script type="text/javascript">

        function TimerHelpLearn_stopTimer() {
            try {
                var timer = $find('<%= TimerHelpLearn.ClientID %>');
                timer._stopTimer();
                if (console) console.log("stopping timer now");
            } catch (e) {
                if (console) console.error("error stopping timer...");
            }
        }
    </script>
</asp:Content>

<asp:Content ContentPlaceHolderID="title" runat="Server"><asp:PlaceHolder ID="PlaceHolderTitle" runat="server"/></asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="Server">
<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
    <ContentTemplate>
    <asp:HiddenField ID="selected_tab" runat="server" />
    <div class="tabs" runat="server">
        <ul>
            <li id="li_tabDirect" runat="server"><a href="#tabs-1" style="padding:0.2em 1.0em;">
                <asp:Label runat="server" Text='<%$ Resources:Resource,POPUP_ADDRESS_DIRECT %>' /> 
            </a></li>
            <li id="li_tabAddressList" runat="server" style="display:none"><a href="#tabs-2" style="padding:0.2em 1.0em;">
                <asp:Label runat="server" Text='<%$ Resources:Resource,POPUP_ADDRESS_SELECTION %>' /> 
            </a></li>
            <li id="li_tabLearn" runat="server" style="display:none"><a href="#tabs-3" style="padding:0.2em 1.0em;">
                <asp:Label runat="server" Text='<%$ Resources:Resource,POPUP_ADDRESS_LEARNING %>' /> 
            </a></li>
        </ul>
        <div id="tabs-1">
            <div id="DivDirect" runat="server">
                <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
                    <tr>
                        <td>
                            <asp:Label ID="LabelHelpAddress" runat="server"><asp:Label runat="server" Text='<%$ Resources:Resource,POPUP_ADDRESS_ADDRESS_ACCORDING_TO_SPECIFICATION %>' /></asp:Label></td></tr><tr>
                        <td>
                            <asp:TextBox ID="TextBoxAddress" runat="Server" width="100%" />
                        </td>
                    </tr>
                    <tr>
                        <td colspan="2"><asp:CustomValidator
                                ID="cusCustom"
                                runat="Server"
                                onservervalidate="CustomValidation"
                                     /></td>
                    </tr>
                 </table>
            </div>
        </div>
        <div id="tabs-2">
            <div id="DivChoose" runat="server">
                <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
                    <tr>
                        <td>
                            <asp:ListBox ID="ListBoxAddressList" runat="server" Rows="8" SelectionMode="Single" Width="100%" AutoPostBack="true" onSelectedIndexChanged="Changed"  />
                        </td>
                    </tr>
                 </table>
            </div>
        </div>
        <div id="tabs-3">
            <div id="DivLearn" runat="server">
                <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
                    <tr>
                        <td>
                            <asp:Timer ID="TimerHelpLearn" runat="server" OnTick="TimerTick" Interval="2000" />
                            <asp:UpdatePanel ID="UpdatePanelHelpLearn" runat="server" UpdateMode="Conditional">
                                <ContentTemplate>
                                    <asp:Label ID="LabelHelpLearn" runat="server"><asp:Label runat="server" Text='<%$ Resources:Resource,POPUP_ADDRESS_RUN_LEARNING %>' /></asp:Label></ContentTemplate>
                                <Triggers>
                                    <asp:AsyncPostbackTrigger ControlID="TimerHelpLearn" />
                                </Triggers>
                            </asp:UpdatePanel>
                            </div>
                        </td>
                    </tr>
                    <tr>
                        <td>
                            <UC:CommonButton id="ButtonLearn" runat="server" Color="FF7F27" TextColor="000000" Width="150" Height="50" Text='<%$ Resources:Resource,POPUP_ADDRESS_BUTTON_LEARNING %>' OnClick="ButtonLearnClicked" />
                        </td>
                    </tr>
                 </table>
            </div>
        </div>
    </div>
    <DIV ID="Div1" style="position:absolute;bottom:10px;right:55px" runat="server">
        <UC:CommonButton id="ButtonOk"         runat="server" Color="Green" Symbol="tmi-ok"     Width="40" Height="40" Tooltip='<%$ Resources:Resource,SAVE_AND_CLOSE %>' OnClick="ButtonOkClicked" />
    </DIV>
    <DIV ID="Div2" style="position:absolute;bottom:10px;right:10px" runat="server">
        <UC:CommonButton id="ButtonClose" runat="server" Color="Red"   Symbol="tmi-cancel" SymbolSize="14" Width="40" Height="40" onClientClick="parent.hidePopUp();" CausesValidation="false" Tooltip='<%$ Resources:Resource,BUTTON_CLOSE %>' />
    </DIV>
</ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
