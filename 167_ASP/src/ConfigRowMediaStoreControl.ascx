<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigRowMediaStoreControl.ascx.cs" Inherits="Panels_Computer_Media_Config_ConfigRowMediaStoreControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagName="ConfigSubRowControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagName="BoolControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<uc:ConfigRowControl ID="ConfigRowMediaStore" runat="server" HasConfigSubRows="true">
    <Content>
        <uc:ConfigSubRowControl ID="ConfigSubRowFilePath" runat="server" Title="<%$ Resources:Resource, FILE_PATH %>">
            <Content>
                <asp:TextBox ID="TextBoxFilePath" runat="server" Width="250px" style="font-size:small;font-family:Courier" />
            </Content>
        </uc:ConfigSubRowControl>
        <uc:ConfigSubRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_MEDIA_STORE_LAST_INDEXING %>">
            <Content>
                <asp:Literal ID="LiteralLastIndexDone" runat="server" />
            </Content>
        </uc:ConfigSubRowControl>
        <uc:ConfigSubRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_MEDIA_STORE_AUTO_SCAN %>">
            <Content>
                <uc:BoolControl ID="BoolAutoScan" runat="server" />
            </Content>
        </uc:ConfigSubRowControl>
        <uc:ConfigSubRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_MEDIA_STORE_AUTO_SCAN_WAIT_TIME %>">
            <Content>
                <asp:TextBox ID="TextBoxScanWaitAfterChangeInMin" runat="server" Width="50px" style="text-align:right" />
                <asp:Label runat="server" Text="<%$ Resources:Resource, MINUTES %>" /> 
            </Content>
        </uc:ConfigSubRowControl>
        <uc:ConfigSubRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_MEDIA_STORE_DAILY_INDEXING %>">
            <Content>
                <uc:BoolControl ID="BoolDailyIndexEnabled" runat="server" />
            </Content>
        </uc:ConfigSubRowControl>
        <uc:ConfigSubRowControl ID="ConfigSubRowDailyIndexHour" runat="server" Title="<%$ Resources:Resource, CONFIG_MEDIA_STORE_DAILY_INDEX_TIME %>">
            <Content>
                <asp:TextBox ID="TextBoxDailyIndexHour" runat="server" Width="30px" style="text-align:right" /> : 00
            </Content>
        </uc:ConfigSubRowControl>
        <div id="DivDeleteIndex" runat="server">
            <div style="float:right;margin:5px">
                <uc:Button ID="ButtonDeleteMediaStore" runat="server" Width="180" Height="40" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE_STORE %>" OnClick="ButtonDeleteMediaStoreClicked" />
            </div>
        </div>
    </Content>
</uc:ConfigRowControl>
