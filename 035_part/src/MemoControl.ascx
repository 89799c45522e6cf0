<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MemoControl.ascx.cs" Inherits="Panels_Computer_Assistants_Memo_MemoControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<uc:ConfigRowControl ID="EntryRow" runat="server">
    <Content>
        <asp:Panel ID="PanelValue" runat="server" class="value" style="float: left; margin-top: 13px">
            <asp:TextBox ID="TextBoxValue" runat="server" CssClass="TextBoxMemoValue" Width="400px"></asp:TextBox>
        </asp:Panel>

        <div style="float: right">
            <uc:Button ID="DeleteMemory" runat="server" Symbol="tmi-trash" SymbolColor="red" Width="45" Height="45" Tooltip="<%$ Resources:Resource, CONFIG_MEMO_BUTTON_DELETE %>" OnClick="DeleteMemory_OnClick" />
        </div>

        <asp:Panel ID="ChangesPanel" runat="server" CssClass="ChangesPanelCss" style="clear: both; float: right; margin-top: 10px;">
            <uc:Button ID="ButtonSaveChanges" runat="server" Symbol="tmi-ok" SymbolColor="green" Width="45" Height="45" OnClientClick="ReuqestAjaxSave($(this).parent().parent().parent().find('.TextBoxMemoValue').data('memoName'), $(this).parent().parent().parent().find('.TextBoxMemoValue').val(), $(this).parent().parent());return false;" Tooltip="<%$ Resources:Resource, CONFIG_BUTTON_SAVE_CHANGES %>" />
            <uc:Button ID="ButtonDiscardChanges" runat="server" Symbol="tmi-cancel" SymbolColor="red" Width="45" Height="45" OnClientClick="ReuqestAjaxDiscard($(this).parent().parent().parent().find('.TextBoxMemoValue').data('memoName'), $(this).parent().parent().parent().find('.TextBoxMemoValue'), $(this).parent().parent());return false;" Tooltip="<%$ Resources:Resource, CONFIG_BUTTON_DISCARD_CHANGES %>" />
        </asp:Panel>
    </Content>
</uc:ConfigRowControl>
