<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" CodeFile="PopUpMusic.aspx.cs" Inherits="Panels_Computer_Media_PopUpMusic" %>

<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/MediaEntry.ascx" TagPrefix="uc" TagName="MediaEntry" %>

<asp:Content ContentPlaceHolderID="content" runat="server">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
    <ContentTemplate>

    <script type="text/javascript">
        function newList(control) {
            top.jPrompt('<%= Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME %>', '', '<%= Resources.Resource.CONFIG_CREARE_NEW_LIST %>', function (newList) {
                if (newList) {
                    document.getElementById('<%= NewList.ClientID %>').value = newList;
                    __doPostBack(control.name, '');
                }
            });
        }
    </script>


    <div onclick="parent.manualPostBack();">
        <uc:MediaEntry ID="mediaentry" runat="server" />
    </div>

    <div id="divbuttons" runat="server" style="margin:5px">
        <uc:Button ID="ButtonSelect" runat="server" Color="999999" Symbol="tmi-boldarrow-full-right" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_SELECT %>" OnClick="ButtonSelectClicked" />
        <uc:Button ID="ButtonPlay" runat="server" Color="Green" Symbol="tmi-play" Tooltip="<%$ Resources:Resource, PLAY %>" OnClick="ButtonPlayClicked" />
        <uc:Button ID="ButtonPlayPlus" runat="server" Color="Green" Symbol="tmi-playplus-full" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_ALSO_PLAY %>" OnClick="ButtonPlayPlusClicked" />
        <uc:Button ID="ButtonAdd" runat="server" Color="Blue" Symbol="tmi-plus" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_ADD_TO_PLAYLIST %>" OnClick="ButtonAddClicked" />
        <uc:Button ID="ButtonRemove" runat="server" Color="Red" Symbol="tmi-minus" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_REMOVE_FROM_PLAYLIST %>" OnClick="ButtonRemoveClicked" />
        <uc:Button ID="ButtonAlbum" runat="server" Color="994013" Symbol="tmi-disc" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_SELECT_ALBUM %>" OnClick="ButtonAlbumClicked" />
        <uc:Button ID="ButtonArtist" runat="server" Color="994013" Symbol="tmi-microphone-singer" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_INTEPRET_SELECT %>" OnClick="ButtonArtistClicked" />
        <uc:Button ID="ButtonYear" runat="server" Color="994013" Text="Jahr" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_YEAR_SELECT %>" OnClick="ButtonYearClicked" />
        <uc:Button ID="ButtonGenre" runat="server" Color="994013" Symbol="tmi-genre" Tooltip="<%$ Resources:Resource, POPUP_MUSIC_GENRE_SELECT %>" OnClick="ButtonGenreClicked" />
    </div>

    <div id="playlists" runat="server" class="popup_text" style="clear:both;display:none">
        <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_MUSIC_SELECT_LIST %>"></asp:Label> <br />
        <asp:ListBox ID="ListBoxPlaylists" runat="server" Rows="1" SelectionMode="Single" Width="192px" AutoPostBack="true" OnSelectedIndexChanged="ListBoxPlaylists_SelectedIndexChanged"></asp:ListBox>
        <asp:HiddenField ID="NewList" runat="server" />
        <asp:Button ID="ButtonNewList" runat="server" style="display:none" OnClick="ButtonCreateNewListClicked" />
    </div>

    <div style="position:absolute;bottom:5px;right:5px;display:none">
        <uc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" SymbolSize="16" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, CLOSE %>" />
    </div>

    </ContentTemplate>
</asp:UpdatePanel>

</asp:Content>
