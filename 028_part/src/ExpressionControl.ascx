<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ExpressionControl.ascx.cs" Inherits="UserControls_FunctionWizard_ExpressionControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/FunctionWizard/DefaultControl.ascx" TagPrefix="uc" TagName="DefaultControl" %>

<div class="expression">
    <div class="ifExpression">
        <asp:TextBox ID="bordertop" runat="server" Text="" CssClass="borderline"></asp:TextBox>
      <div style="clear: both; height: 20px;"></div>
        <div style="width: 95%">
            <asp:Label ID="Vergleichen" runat="server" Text=" Verlgeichen: &nbsp; " Font-Size="10pt" ForeColor="Gray" style="float: left; margin-left: 1em; margin-top: 5px"></asp:Label>
            <asp:Panel ID="LeftPanel" runat="server" style="width: 73%; float: right; margin-right: 15px;">
                <asp:TextBox ID="Left" runat="server" CssClass="ifExpression userInput" style="margin-bottom: 15px;" Width="287px" AutoPostBack="true" OnTextChanged="Left_OnTextChanged"></asp:TextBox>
                <uc:Button ID="exchangeBtn" runat="server" Visible="false" Width="40" Height="30" Text="&lt;--&gt;" Tooltip="<%$ Resources:Resource, ASSISTANT_CONTROL_EXPRESSION_EXCHANGE_FUNCTION %>" OnClick="exchangeBtn_OnClick" />
            </asp:Panel>
           
            <uc:DefaultControl ID="DefaultCodeBlock" runat="server" HideAddRemove="true" Visible="false" />

            <asp:Panel ID="ComparePanel" runat="server" style="width: 73%; float: right; margin-right: 15px;">
                <asp:DropDownList ID="DropDown" runat="server" CssClass="ifExpression userInput" Width="175px" Height="25px" AutoPostBack="true" OnSelectedIndexChanged="DropDown_OnSelectedIndexChanged">
                    <asp:ListItem Value="=" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_EQUAL %>"></asp:ListItem>
                    <asp:ListItem Value="&lt;" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_SMALLER %>"></asp:ListItem>
                    <asp:ListItem Value="&gt;" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_BIGGER %>"></asp:ListItem>
                    <asp:ListItem Value="=&gt;" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_EQUAL_BIGGER %>"></asp:ListItem>
                    <asp:ListItem Value="&lt;=" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_SMALLER_EQUAL %>"></asp:ListItem>
                    <asp:ListItem Value="=&lt;" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_EQUAL_SMALLER %>"></asp:ListItem>
                    <asp:ListItem Value="&gt;=" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_BIGGER_EQUAL %>"></asp:ListItem>
                    <asp:ListItem Value="&lt;&gt;" Text="<%$ Resources:Resource, ASSISTANT_COMPARE_CHOISE_NOT_EQUAL %>"></asp:ListItem>
                </asp:DropDownList>

                <asp:Literal runat="server" Text="&nbsp;"></asp:Literal>  
                <asp:Panel ID="PanelForSlider" runat="server" style="float: right; width: 55%; margin-top: -5px;"></asp:Panel>
                <asp:TextBox ID="Right" runat="server" CssClass="ifExpression userInput" required="true" OnTextChanged="Right_OnTextChanged"></asp:TextBox>
            </asp:Panel>
        </div>

        <div style="clear: both;"></div>
        <asp:TextBox ID="border" runat="server" Text="" CssClass="borderline" style="margin-top: 10px;"></asp:TextBox>
      
    </div>
</div>
