<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Status_ConfigStatus" %>
<%@ Register TagPrefix="Visi" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="Button" Src="~/UserControls/Button.ascx" %>
<%-- Plainest markup for the code-behind 177_part/src/ConfigStatus.aspx.cs (its designer file names the controls; no markup in the tree). --%>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:PlaceHolder ID="PlaceHolderStatusTabs" runat="server" />
    <Visi:ConfigTabControl ID="ConfigTabNew" runat="server">
        <Content>
            <Visi:ConfigRowControl ID="ConfigRowName" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxName" runat="server" />
                    <asp:Label ID="LabelError" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowDescription" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowCreateStatus" runat="server">
                <Content>
                    <Visi:Button ID="ButtonCreateStatus" runat="server" OnClick="ButtonCreateStatus_OnClick" />
                </Content>
            </Visi:ConfigRowControl>
        </Content>
    </Visi:ConfigTabControl>
</asp:Content>
