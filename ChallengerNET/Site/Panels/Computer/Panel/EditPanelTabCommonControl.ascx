<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Panel_EditPanelTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigTabControl ID="ConfigTabCommon" runat="server">
    <Content>
        <uc:ConfigRowControl ID="ConfigRowDesc" runat="server">
            <Content>
                <uc:PrgEditControl ID="PrgDesc" runat="server" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowType" runat="server">
            <Content>
                <asp:Label ID="LabelType" runat="server" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDisabled" runat="server">
            <Content>
                <uc:BoolControl ID="BoolEnabled" runat="server" OnClick="BoolEnabled_Click" />
                <uc:PrgEditControl ID="PrgEditActive" runat="server" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDocsAndTools" runat="server">
            <Content>
                <asp:PlaceHolder ID="PlaceHolderDocsAndTools" runat="server" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowHouseBaseBrowser" runat="server">
            <Content>
                <asp:UpdatePanel ID="UpdatePanelHouseBaseBrowser" runat="server">
                    <ContentTemplate>
                        <uc:Button ID="ButtonShowHouseBaseBrowser" runat="server" OnClick="ButtonShowHouseBaseBrowserClicked" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowPosition" runat="server">
            <Content>
                <uc:ConfigSubRowControl ID="ConfigSubRowPosX" runat="server">
                    <Content>
                        <asp:TextBox ID="TextBoxPosX" runat="server" />
                    </Content>
                </uc:ConfigSubRowControl>
                <uc:ConfigSubRowControl ID="ConfigSubRowPosY" runat="server">
                    <Content>
                        <asp:TextBox ID="TextBoxPosY" runat="server" />
                    </Content>
                </uc:ConfigSubRowControl>
                <uc:ConfigSubRowControl ID="ConfigSubRowZIndex" runat="server">
                    <Content>
                        <asp:TextBox ID="zIndexTextBox" runat="server" />
                    </Content>
                </uc:ConfigSubRowControl>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigSize" runat="server">
            <Content>
                <uc:ConfigSubRowControl ID="ConfigSubRowWidth" runat="server">
                    <Content>
                        <asp:TextBox ID="WidthTextbox" runat="server" />
                    </Content>
                </uc:ConfigSubRowControl>
                <uc:ConfigSubRowControl ID="ConfigSubRowHeight" runat="server">
                    <Content>
                        <asp:TextBox ID="HeightTextbox" runat="server" />
                    </Content>
                </uc:ConfigSubRowControl>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDuplicateNode" runat="server">
            <Content>
                <asp:UpdatePanel ID="UpdatePanelDuplicate" runat="server">
                    <ContentTemplate>
                        <uc:Button ID="ButtonDuplicateNode" runat="server" OnClick="ButtonDuplicateNodeClicked" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowDeleteNode" runat="server">
            <Content>
                <asp:UpdatePanel ID="UpdatePanelDelete" runat="server">
                    <ContentTemplate>
                        <uc:Button ID="ButtonDeleteNode" runat="server" OnClick="ButtonDeleteNodeClicked" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </Content>
        </uc:ConfigRowControl>
    </Content>
</uc:ConfigTabControl>
