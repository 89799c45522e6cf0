<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_FunctionWizard_IfControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="OverPanel" runat="server" CssClass="add-remove ">


    <div class="buttons">
        <uc:AddControl ID="Add" runat="server" />
       <div style="clear: both; height: 10px;"></div>
        <uc:RemoveControl ID="Remove" runat="server" />
    </div>


    <asp:Panel runat="server" CssClass="content ifPanel">

        <asp:Panel runat="server" CssClass="picture-box">

            <asp:Panel ID="leftImage" runat="server" class="picture"></asp:Panel>

            <asp:Panel ID="MainPanel" runat="server" CssClass="content">

                <asp:Panel ID="Expression" runat="server">
                    <asp:Button ID="ButtonShowHide" runat="server" Text="-" Visible="false" />
                    <asp:Button ID="ButtonComment" runat="server" Text="Add Comment" OnClick="ButtonComment_OnClick" />
                </asp:Panel>

                <asp:Panel ID="TrueGreen" runat="server" CssClass="picture picture-true"></asp:Panel>
                <asp:Panel ID="TrueRed" runat="server" CssClass="picture picture-false"></asp:Panel>

                <asp:Panel ID="TruePanel" runat="server" CssClass="content"> </asp:Panel>
                <asp:Panel ID="FalsePanel" runat="server" CssClass="content"></asp:Panel>

                <asp:Panel ID="PlaceHolder" runat="server"> </asp:Panel>

            </asp:Panel>
        </asp:Panel>
    </asp:Panel>

</asp:Panel>


<script type="text/javascript">

    function showHidePanel(id) {

        if (typeof console !== 'undefined') console.log("toggle " + id);

        $('#' + id).toggle(1000);
    }
</script>
