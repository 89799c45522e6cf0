<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ucOblerioCard.ascx.cs" Inherits="Panels_Computer_Assistants_InsertElement_OblerioCard" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<div id="CardOblerio" runat="server" class="text-center card">
    <div class="cardImage" style="background-image: url('/Visi2/img/Integrate/Oblerio_200x135.png');"></div>
    <div class="cardTitleContainer">
        <div class="title white font-15 font-weight-bold">
            <asp:Label runat="server" Text="<%$ Resources:Resource, OBLERIO %>" />
        </div>
    </div>
    <div class="cardSubTitleContainer">
        <div class="subtitle white font-12">
            <asp:Label runat="server" Text="<%$ Resources:Resource, MAP_ADD_OBLERIO_DESC %>" />
        </div>
    </div>
    <div class="cardButtonContainer">
        <uc:BootstrapButton ID="ButtonRunPage" runat="server" Color="alien" TextColor="black" style="display: inline-block" ClientClick="" Height="25" Width="100" Text="<%$ Resources:Resource, BUTTON_NEXT %>" />
    </div>
</div>
