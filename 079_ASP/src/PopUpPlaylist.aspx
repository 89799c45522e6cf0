<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" CodeFile="PopUpPlaylist.aspx.cs" Inherits="Panels_Computer_Media_PopUpPlaylist" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/MediaEntry.ascx" TagPrefix="uc" TagName="MediaEntry" %>

<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="Server">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>

    <script type="text/javascript">
        function renameList(control, name) {
            top.jPrompt('<%= Resources.Resource.MSG_INFO_PLEASE_INSERT_NEW_NAME %>', name, '<%= Resources.Resource.CONFIG_LIST_RENAME %>', function (newlist) {
                if (newlist) {
                    document.getElementById('<%= ListName.ClientID %>').value = newlist;
                    __doPostBack(control.name, '');
                }
            });
        }

        function copyList(control, name) {
            top.jPrompt( '<%= Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME %>', name, '<%= Resources.Resource.CONFIG_LIST_COPY %>', function (newlist) {
                if (newlist) {
                    document.getElementById('<%= ListName.ClientID %>').value = newlist;
                    __doPostBack(control.name, '');
                }
            });
        }

    </script>

    <asp:HiddenField ID="ListName" runat="server" />

    <div onclick="parent.manualPostBack();">
        <uc:MediaEntry ID="mediaentry" runat="server" />
    </div>

    <div id="divbuttons" runat="server" style="margin:5px">
        <uc:Button ID="ButtonSelect" runat="server" Symbol="tmi-boldarrow-full-right" Tooltip="<%$ Resources:Resource, BUTTON_SELECT_TOOLTIP %>" OnClick="ButtonSelectClicked" />
        <uc:Button ID="ButtonPlay" runat="server" Color="Green" Symbol="tmi-play" style="display:none" Tooltip="<%$ Resources:Resource, TURN_OFF %>" OnClick="ButtonPlayClicked" />
        <uc:Button ID="ButtonPlayPlus" runat="server" Color="Green" Symbol="tmi-playplus-full" Tooltip="<%$ Resources:Resource, BUTTON_ALSO_PLAY_TOOLTIP %>" OnClick="ButtonPlayPlusClicked" />
        <uc:Button ID="ButtonRename" runat="server" Color="Blue" Symbol="tmi-rename" Tooltip="<%$ Resources:Resource, BUTTON_RENAME_TOOLTIP %>" OnClick="ButtonRenameClicked" />
        <uc:Button ID="ButtonCopy" runat="server" Color="Blue" Symbol="tmi-copy" Tooltip="<%$ Resources:Resource, BUTTON_COPY_TOOLTIP %>" OnClick="ButtonCopyClicked" />
        <uc:Button ID="ButtonEmpty" runat="server" Color="Red" Symbol="Bt-Empty.png" Tooltip="<%$ Resources:Resource, BUTTON_CLEAR_LIST_TOOLTIP %>" OnClick="ButtonEmptyClicked" />
        <uc:Button ID="ButtonDelete" runat="server" Color="Red" Symbol="tmi-trash" Tooltip="<%$ Resources:Resource, BUTTON_DELETE_LIST_TOOLTIP %>" OnClick="ButtonDeleteClicked" />

        <uc:Button Type="Press" ID="ButtonRandom" runat="server" Symbol="tmi-shuffle-1" Tooltip="<%$ Resources:Resource, RANDOM %>" OnClick="ButtonRandomClicked" />
        <uc:Button Type="Press" ID="ButtonLoop" runat="server" Symbol="tmi-back" Tooltip="<%$ Resources:Resource, BUTTON_LOOP_TOOLTIP %>" OnClick="ButtonLoopClicked" />
    </div>

    <div runat="server" style="position:absolute;bottom:5px;right:5px;display:none">
        <uc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" SymbolSize="10" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
    </div>

</ContentTemplate>
</asp:UpdatePanel>

</asp:Content>
