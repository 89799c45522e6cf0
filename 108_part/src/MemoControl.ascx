<%@ Control Language="C#"AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Memo_MemoControl" Theme="Default" Codebehind="MemoControl.ascx.cs" %>

<div class="clearSmallSpace"></div>

<div class="memo-entry">
    <asp:Label runat="server" ID="LabelName" class="memo-name"></asp:Label>

    <asp:Label runat="server" ID="LabelValueRead" class="memo-value"></asp:Label>
    <asp:TextBox runat="server" ID="TextBoxValue" MaxLength="65535" TextMode="MultiLine" class="memo-value" Visible="false"></asp:TextBox>

    <asp:Button runat="server" ID="ButtonEdit" OnClientClick='<%# "return editEntry(\"" + LabelName.Text + "\");"%>' Text="<%$ Resources:ResourceUI, DesktopModulesInstall_EditButton %>" class="memo-edit-button"></asp:Button>
    <asp:Button runat="server" ID="ButtonApplyChange" OnClientClick='<%# "return saveEntry(\"" + LabelName.Text + "\");"%>' Visible="false" Text="<%$ Resources:ResourceUI, buttonsave %>" class="memo-edit-button"></asp:Button>
</div>

<div class="clearSmallSpace"></div>
