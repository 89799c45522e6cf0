<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Keypad" %>
<div id="KeyPad" runat="server">
    <div id="DivInnerInfo" runat="server"></div>
    <asp:HiddenField ID="KeyPadValue" runat="server" />
    <asp:TextBox ID="KeyPadTextBox" runat="server" />
</div>
<asp:Button ID="ButtonOk" runat="server" OnClick="ButtonOk_Click" style="display:none" />
<script type="text/javascript">
    // A key's text is added to the box; "Clear" empties it and "OK" posts it back to ButtonOk_Click.
    function enterKey<%= KeyPadTextBox.ClientID %>(key) {
        var box = document.getElementById('<%= KeyPadTextBox.ClientID %>');
        if (key == 'Clear') box.value = '';
        else if (key == 'OK') __doPostBack('<%= ButtonOk.UniqueID %>', '');
        else box.value += key;
    }
</script>
