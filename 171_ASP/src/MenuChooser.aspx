<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="MenuChooser.aspx.cs" Inherits="mobile_Assistants_MenuChooser" %>

<%@ Register src="~/UserControls/Button.ascx" tagname="button" tagprefix="uc1" %>
<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("../css/mobile-energyFlow.css?rev16382")%>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

    <div class = "col-12 pt-3" style="background-color: rgba(10,10,10,0.1);min-height:760px">
        <div class="container pt-4 white">
            <div class="text-center">
               <span ID="WeekLabel" class="font-18" style="line-height: 5px; text-align: center; position: relative;top: -65px" runat="server">Menu Auswahl</span>
            </div>
            
            <div class="clearMediumSpace"></div>
            
                <asp:PlaceHolder runat="server" ID="recipyPlaceHolder"></asp:PlaceHolder>

            <div class="offset-1 col-8">
                    <asp:CheckBox Text="FrÃ¼hling" ID="Spring" style="margin-right: 10px" Checked="True" runat="server" SkinID="CheckBoxLessRounded"/>
                    <asp:CheckBox Text="Sommer" ID="Sommer" Checked="True" style="margin-right: 10px" SkinID="CheckBoxLessRounded" runat="server"/>
                    <asp:CheckBox Text="Herbst" ID="Autumn" Checked="True" style="margin-right: 10px" SkinID="CheckBoxLessRounded" runat="server"/>
                    <asp:CheckBox Text="Winter" ID="Winter" Checked="True" SkinID="CheckBoxLessRounded" runat="server"/>
                    <div class="clearsmallSpace"></div>
                    <asp:DropDownList ID="TypeDropdown" Width="200px" SkinID="DropDownListLessRounded" runat="server"></asp:DropDownList>
                      <div class="clearsmallSpace"></div>
                    <asp:TextBox Width="200px" placeHodlder="Hier Menu Name Eintragen" SkinID="TextBoxLessRounded" ID="TitleTextBox" runat="server"></asp:TextBox>
                      <div class="clearMediumSpace"></div>
                    <uc1:button Text="Menu HinzufÃ¼gen" Width="200" ID="AddMenu" runat="server" OnClick="AddMenu_OnClick" />
                </div>
            </div>
         <div class="clearsmallSpace"></div>
        </div>
</asp:Content>
