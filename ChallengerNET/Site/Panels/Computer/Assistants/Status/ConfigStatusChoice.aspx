<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Status_ConfigStatusChoice" %>
<%@ Register TagPrefix="Visi" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="PrgEditControl" Src="~/UserControls/Config/PrgEditControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="IconChooserControl" Src="~/UserControls/Config/IconChooserControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="IconSelecter" Src="~/UserControls/IconSelecter.ascx" %>
<%@ Register TagPrefix="Visi" TagName="IconSelecterPopUp" Src="~/UserControls/IconSelecterPopUp.ascx" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <Visi:ConfigTabControl ID="ConfigTabTimeSwitch" runat="server">
        <Content>
            <Visi:ConfigRowControl ID="ConfigRowName" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxName" runat="server" Enabled="false" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowDescription" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowIndex" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxIndex" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowSymbol" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxSmartIcon" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxSmartIcon_OnSelectedIndexChanged" />
                    <div runat="server" id="SymbolSelecterDiv">
                        <Visi:IconSelecter ID="SymbolSelector" runat="server" UseExternalPopUp="true" />
                        <Visi:IconSelecterPopUp ID="iconPopUp" runat="server" />
                    </div>
                    <div runat="server" id="oldIconSelecterDiv">
                        <Visi:IconChooserControl ID="ButtonIconChooser" runat="server" />
                        <asp:Button ID="ButtonIconChooserAssistant" runat="server" Text="..." />
                    </div>
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl ID="ConfigRowProgram" runat="server">
                <Content>
                    <Visi:PrgEditControl ID="PrgChoice" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
        </Content>
    </Visi:ConfigTabControl>
</asp:Content>
