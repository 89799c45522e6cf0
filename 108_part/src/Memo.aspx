<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" EnableViewState="false" Inherits="Panels_Computer_Assistants_Memo_Memo" Codebehind="Memo.aspx.cs" %>
<%@ Register TagPrefix="Visi" TagName="ButtonControl" Src="~/UserControls/Button.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigTabsControl" Src="~/UserControls/Config/ConfigTabsControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpTwoTextBox.ascx" TagPrefix="uc1" TagName="PopUpTwoTextBox" %>
<%@ Register Src="~/Panels/Computer/Assistants/Memo/MemoControl.ascx" TagPrefix="uc1" TagName="MemoControl" %>


<asp:Content ContentPlaceHolderID="head" Runat="Server">
</asp:Content>

<asp:Content ContentPlaceHolderID="title" Runat="Server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$Resources:Resource, CONFIG_MEMO %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
    <Visi:ConfigTabControl
        ID="MainTab"
        runat="server"
        HideSaveButton="True"
        ShowRefreshButton="True"
        HideBackButton="True"
        Title="<%$Resources:Resource, CONFIG_MEMO %>"
        Tab="<%$Resources:Resource, CONFIG_MEMO_CONFIG %>" >
        <Content>

            <%-- CONTENT --%>
            <asp:PlaceHolder runat="server" ID="PlaceHolderEntries" />

            <%--New memo--%>
            <Visi:ConfigRowControl
                ID="newEntryRow"
                runat="server"
                Title="<%$Resources:Resource, CONFIG_MEMO_NEW_MEMO %>" 
                Subtitle="<%$Resources:Resource, CONFIG_MEMO_CREATE_NEW %>">
                <Content>
                    <div class="right-Button" style="float:right">
                        <Visi:ButtonControl ID="ButtonNewMemo" runat="server" Text="<%$Resources:Resource, CONFIG_MEMO_CREATE_MEMO %>" Width="150" Height="45" OnClick="ButtonNewMemo_OnClick"/>
                    </div>
                </Content>
            </Visi:ConfigRowControl>

            <%-- Pop up create new memo --%>
            <uc1:PopUpTwoTextBox runat="server" ID="PopUpNewMemo" OnEventSaveClicked="PopUpNewMemo_OnEventSaveClicked" Title="<%$Resources:Resource, CONFIG_MEMO_CREATE_NEW %>" Description="<%$Resources:Resource, NAME %>" Description2="<%$Resources:Resource, CONFIG_MEMO_VALUE %>" OkText="<%$Resources:Resource, BUTTON_CREATE %>" DiscardText="<%$Resources:Resource, BUTTON_CANCEL %>"/>

        </Content>
    </Visi:ConfigTabControl>
</asp:Content>
