<%@ Page Language="C#" AutoEventWireup="true" CodeFile="MusicUpdate.aspx.cs" Inherits="Panels_Computer_Media_MusicUpdate" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<html>
<head runat="server">
    <title></title>
    <link id="AltaVioStyleSheet" runat="server" />
</head>
<body>
    <form id="form" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server" />
        <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
            <ContentTemplate>
                <asp:HiddenField ID="UploadState" runat="server" />
                <asp:HiddenField ID="AutoPostBack" runat="server" />
                <div id="title" runat="server"></div>
                <div id="content" runat="server">
                    <asp:ListBox ID="ListBoxMediaStore" runat="server" Rows="1" SelectionMode="Single" Width="150px" />
                    <asp:FileUpload ID="FileUpload" runat="server" />
                    <asp:Button ID="ButtonUploadFile" runat="server" OnClick="ButtonUploadClicked" />
                    <div id="DivAnimatedGif" runat="server"><img id="ImgAnimatedGif" runat="server" alt="" /></div>
                    <div id="DivInfo" runat="server"></div>
                    <div id="DivRename" runat="server">
                        <asp:HiddenField ID="SavedFileName" runat="server" />
                        <asp:TextBox ID="TextBoxRename" runat="server" Width="120px" />
                        <uc:Button ID="ButtonRename" runat="server" Width="105" Height="30" OnClick="ButtonRenameClicked" />
                    </div>
                    <table>
                        <tr id="tr_store" runat="server">
                            <td></td>
                            <td>
                                <uc:Button ID="ButtonBrowse" runat="server" Width="105" Height="39" OnClick="ButtonBrowseClicked" />
                            </td>
                        </tr>
                    </table>
                </div>
            </ContentTemplate>
            <Triggers>
                <asp:PostBackTrigger ControlID="ButtonUploadFile" />
            </Triggers>
        </asp:UpdatePanel>
    </form>
</body>
</html>
