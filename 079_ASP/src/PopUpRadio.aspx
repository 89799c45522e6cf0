<%@ Page Language="C#" CodeFile="PopUpRadio.aspx.cs" Inherits="Panels_Computer_Media_PopUpRadio" Culture="auto" UICulture="auto"
    MasterPageFile="~/MasterPages/PopUpMedia.master" %>

<%@ Register Src="~/UserControls/MediaEntry.ascx" TagName="MediaEntry" TagPrefix="Visi2" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="Visi2" %>

<asp:Content ContentPlaceHolderID="content" ID="BodyContent" runat="server">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server"><ContentTemplate>

    <script type="text/javascript">
        function renameStreamUrl(control, url) {
            top.jPrompt('<%= Resources.Resource.CONFIG_RADIO_CHANGE_URL %>', url, '<%= Resources.Resource.CONFIG_RADIO_CHANGE_STREAM_URL %>', function (newUrl) {
                if (newUrl) {
                    document.getElementById('<%=StreamURL.ClientID%>').value = newUrl;
                    __doPostBack(control.name, '');
                }
            });
        }

        function newList(control) {
            top.jPrompt('<%= Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME %>', '', '<%= Resources.Resource.CONFIG_LIST_CREATE %>', function (newList) {
                if (newList) {
                    document.getElementById('<%=NewList.ClientID%>').value = newList;
                    __doPostBack(control.name, '');
                }
            });
        }
    </script>

    <asp:HiddenField ID="StreamURL" runat="server" />

    <div onclick="parent.manualPostBack();">
        <Visi2:MediaEntry ID="mediaentry" runat="server"></Visi2:MediaEntry>
    </div>
    <!--<div id="stream" runat="server" class="popup_text" style="height:20px;clear:both;word-wrap:break-word;"></div>-->
    <div id="divbuttons" runat="server" style="margin:5px">
        <Visi2:Button ID="ButtonPlay" runat="server" Color="Green" Symbol="tmi-play" Tooltip='<%$Resources: Resource, Play%>' OnClick="ButtonPlayClicked"></Visi2:Button>
        <Visi2:Button ID="ButtonAdd" runat="server" Color="Blue" Symbol="tmi-plus" Tooltip='<%$Resources: Resource, POPUP_RADIO_ADD_TO_LIST%>' OnClick="ButtonAddClicked"></Visi2:Button>
        <Visi2:Button ID="ButtonRemove" runat="server" Color="Red" Symbol="tmi-minus" Tooltip='<%$Resources: Resource, POPUP_RADIO_DELETE_FROM_LIST%>' OnClick="ButtonRemoveClicked"></Visi2:Button>
        <Visi2:Button ID="ButtonUpdate" runat="server" Color="999900" Symbol="tmi-refresh" Tooltip='<%$Resources: Resource, POPUP_RADIO_UPDATE_STATION%>' OnClick="ButtonUpdateClicked"></Visi2:Button>
        <Visi2:Button ID="ButtonDelete" runat="server" Color="999900" Symbol="tmi-trash" Tooltip='<%$Resources: Resource, POPUP_RADIO_RESET%>' OnClick="ButtonDeleteClicked"></Visi2:Button>
        <Visi2:Button ID="ButtonEditURL" runat="server" Color="999900" Symbol="tmi-www" Tooltip='<%$Resources: Resource, POPUP_RADIO_CHANGE_STREAM_URL%>' OnClick="ButtonEditURLClicked"></Visi2:Button>
    </div>

    <div id="divfavorites" runat="server" class="popup_text" style="clear:both;display:none">
        <asp:Label runat="server" Text='<%$Resources: Resource, POPUP_RADIO_LIST_SELECT%>'></asp:Label> <br />
        <asp:ListBox ID="ListBoxFavorites" runat="server" Width="192px" Rows="1" SelectionMode="Single" AutoPostBack="True" OnSelectedIndexChanged="ListBoxFavorites_SelectedIndexChanged"></asp:ListBox>

        <asp:HiddenField ID="NewList" runat="server" />
        <asp:Button ID="ButtonNewList" runat="server" Style="display:none" OnClick="ButtonCreateNewListClicked" />
    </div>
</ContentTemplate></asp:UpdatePanel>

</asp:Content>
