<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Scenes_ConfigScene" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/RoomAssign.ascx" TagPrefix="uc" TagName="RoomAssign" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/MultiButtonControl.ascx" TagPrefix="uc" TagName="MultiButtonControl" %>
<%@ Register Src="~/Panels/Computer/Assistants/IdentityManagement/RoundButtonControl.ascx" TagPrefix="uc" TagName="RoundButtonControl" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <style type="text/css">
        .ConfigScene-IconPanel { overflow: hidden; }
        .sceneElement-ExtraControls { visibility: hidden; }
        .sceneElement-ExtraControls-shutterSlider { float: left; }
    </style>
</asp:Content>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:HiddenField ID="HiddenFieldisLive" runat="server" />
    <uc:Button ID="BackButton" runat="server" Symbol="tmi-arrow-left" OnClick="BackButton_OnClick" />
    <asp:TextBox ID="DescriptionTextBox" runat="server" AutoPostBack="true" OnTextChanged="DescriptionTextBox_OnTextChanged" />
    <uc:RoundButtonControl ID="newLive" runat="server" OnButtonWasClicked="LiveButton_OnClick" />
    <asp:Label ID="LiveLabel" runat="server" Text="Live" />
    <uc:RoundButtonControl ID="ApplyNowToSceneBtn" runat="server" Symbol="tmi-download" OnButtonWasClicked="ApplyNowToSceneBtn_OnButtonWasClicked" />
    <uc:Button ID="ButtonDelete" runat="server" Symbol="tmi-trash" OnClick="ButtonDelete_OnClick" />
    <uc:Button ID="AddNewSceneElement" runat="server" Symbol="tmi-plus" OnClick="AddNewSceneElement_OnClick" />

    <asp:Panel ID="PanelAddElementToScene" runat="server" Visible="false">
        <uc:MultiButtonControl ID="SelectButtons" runat="server" />
        <asp:DropDownList ID="SelectDropdown" runat="server" />
        <uc:Button ID="CreateButton" runat="server" Symbol="tmi-ok" OnClick="Create_OnClick" />
        <uc:Button ID="CancelButton" runat="server" Symbol="tmi-cancel" OnClick="Cancel_OnClick" />
    </asp:Panel>

    <asp:PlaceHolder ID="ScenePlaceHolder" runat="server" />

    <uc:RoomAssign ID="RoomAssign" runat="server" />
    <uc:PrgEditControl ID="ScenePrgOn" runat="server" />
    <uc:PrgEditControl ID="ScenePrgOff" runat="server" />
    <asp:PlaceHolder ID="ApiShareBoolPlaceHolder" runat="server" />
    <uc:RoundButtonControl ID="ButtonSave" runat="server" Symbol="tmi-ok" OnButtonWasClicked="ButtonSave_OnButtonWasClicked" />
</asp:Content>
