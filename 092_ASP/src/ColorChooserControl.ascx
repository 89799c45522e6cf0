<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ColorChooserControl.ascx.cs" Inherits="UserControls_Config_ColorChooserControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Label ID="ColorChoiceLabel" runat="server"></asp:Label>
<div>
    <asp:Panel ID="ColorDisplay" runat="server" ClientIDMode="Predictable" style="height: 20px; width: 50px; margin-bottom: 5px; float: left; border-radius: 10%;"></asp:Panel>

    <div style="float: left; margin-left: 15px;">
        <asp:TextBox ID="TextBoxColor" runat="server" CssClass="textboxcolor"></asp:TextBox>

    </div>
    <div style="float: left; margin-left: 15px; margin-bottom: 9px;">
        <uc:Button ID="ButtonColorAssistant" runat="server" Width="100" Height="25" Text="<%$ Resources:Resource, BUTTON_ASSISTANT %>" />

    </div>


</div>

<div style="clear:both"></div>



<uc:Button ID="Button25" runat="server" Width="30" Height="30" Color="D04545" OnClick="ButtonColorClicked" />
<uc:Button ID="Button26" runat="server" Width="30" Height="30" Color="E1AF4D" OnClick="ButtonColorClicked" />
<uc:Button ID="Button27" runat="server" Width="30" Height="30" Color="BFFF2F" OnClick="ButtonColorClicked" />

<uc:Button ID="Button29" runat="server" Width="30" Height="30" Color="54B17A" OnClick="ButtonColorClicked" />



<uc:Button ID="Button33" runat="server" Width="30" Height="30" Color="185273" OnClick="ButtonColorClicked" />
<uc:Button ID="Button34" runat="server" Width="30" Height="30" Color="845DBD" OnClick="ButtonColorClicked" />
<uc:Button ID="Button35" runat="server" Width="30" Height="30" Color="D16ADC" OnClick="ButtonColorClicked" />
<uc:Button ID="Button36" runat="server" Width="30" Height="30" Color="D05189" OnClick="ButtonColorClicked" />

<uc:Button ID="Button45" runat="server" Width="30" Height="30" Color="182A34" OnClick="ButtonColorClicked" />
<uc:Button ID="Button46" runat="server" Width="30" Height="30" Color="4F5D65" OnClick="ButtonColorClicked" />
<uc:Button ID="Button47" runat="server" Width="30" Height="30" Color="86929A" OnClick="ButtonColorClicked" />
<uc:Button ID="Button48" runat="server" Width="30" Height="30" Color="FFFFFF" OnClick="ButtonColorClicked" />


<br/>

<uc:Button ID="Button1" runat="server" Width="30" Height="30" Color="763136" OnClick="ButtonColorClicked" />
<uc:Button ID="Button2" runat="server" Width="30" Height="30" Color="806C3A" OnClick="ButtonColorClicked" />
<uc:Button ID="Button3" runat="server" Width="30" Height="30" Color="6D992A" OnClick="ButtonColorClicked" />

<uc:Button ID="Button52" runat="server" Width="30" Height="30" Color="316E54" OnClick="ButtonColorClicked" />





<uc:Button ID="Button9" runat="server" Width="30" Height="30" Color="0F3850" OnClick="ButtonColorClicked" />
<uc:Button ID="Button10" runat="server" Width="30" Height="30" Color="4C3F79" OnClick="ButtonColorClicked" />
<uc:Button ID="Button11" runat="server" Width="30" Height="30" Color="77468B" OnClick="ButtonColorClicked" />
<uc:Button ID="Button12" runat="server" Width="30" Height="30" Color="76385C" OnClick="ButtonColorClicked" />

<uc:Button ID="Button37" runat="server" Width="30" Height="30" Color="0F222D" OnClick="ButtonColorClicked" />
<uc:Button ID="Button39" runat="server" Width="30" Height="30" Color="2E3F48" OnClick="ButtonColorClicked" />
<uc:Button ID="Button41" runat="server" Width="30" Height="30" Color="4D5C66" OnClick="ButtonColorClicked" />
<uc:Button ID="Button43" runat="server" Width="30" Height="30" Color="758690" OnClick="ButtonColorClicked" />








<br/>


<script type="text/javascript">

    function setColor<%= TextBoxColor.ClientID %>(color) {
        if (typeof console !== 'undefined')console.log('color : ' + color + ' was clicked by '+$(this).attr('id'));
        document.getElementById('<%= TextBoxColor.ClientID %>').value = color;
        document.getElementById('<%= ColorDisplay.ClientID %>').style.backgroundColor = color.replace("\"", "").replace("\"", "");
        if (typeof console !== 'undefined') console.log('colorToDisplay : ' + color.replace("\"", "").replace("\"", "") + ' displaying: ' + document.getElementById('<%= ColorDisplay.ClientID %>').style.backgroundColor);
    }

</script>
