<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true"
    CodeFile="EditItem.aspx.cs" Inherits="Panels_Computer_Panel_EditItem" %>

<%@ Register Src="~/UserControls/Config/ConfigTabsControl.ascx" TagName="ConfigTabsControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/Panels/Computer/Panel/EditPanelTabCommonControl.ascx" TagName="EditPanelTabCommonControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagName="PrgEditControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/IconChooserControl.ascx" TagName="IconChooserControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagName="BoolControl" TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagName="ConfigSubRowControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/ColorChooserControl.ascx" TagName="ColorChooserControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/DateTimeControl.ascx" TagName="DateTimeControl"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Label.ascx" TagName="Label"
    TagPrefix="UserControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagName="ConfigTabPrgControl"
    TagPrefix="UserControl" %>
<%@ Reference VirtualPath="~/UserControls/Button.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Keypad.ascx" %>
<%@ Reference VirtualPath="~/UserControls/CameraPicture.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Slider.ascx" %>
<%@ Reference VirtualPath="~/UserControls/RefreshPicture.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Frame.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigSubRowControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigRowCustomPrgControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigRowCustomPrgsControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigTabPrgControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Reference VirtualPath="~/UserControls/Config/ApplicationStartStopControl.ascx" %>
<%@ Reference VirtualPath="~/Panels/Computer/Panel/ShowPanel.aspx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ConfigContentPlaceHolder" Runat="Server">

        <UserControl:EditPanelTabCommonControl
            ID="GeneralTab" runat="server" HideDuplicate="true" Title="<%$ Resources:Resource, CONFIG_TAB_GENERAL %>" ></UserControl:EditPanelTabCommonControl>

        <UserControl:ConfigRowControl ID="ConfigRowText" runat="server" Subtitle="" Title="<%$ Resources:Resource,CONFIG_TEXT %>">
            <Content>
                <UserControl:PrgEditControl ID="PrgText" runat="server" HideTestButton="true" PrgReturnType="string" />
            </Content>
        </UserControl:ConfigRowControl>

        <UserControl:ConfigRowControl ID="ConfigRowFont" runat="server" Subtitle="" Title ="<%$ Resources:Resource,CONFIG_FONT %>"  >
            <Content>
                <asp:Label runat="server" Text="<%$ Resources:Resource,CONFIG_PANEL_FONT_TYPE %>"></asp:Label>
                <asp:DropDownList ID="FontTypeDropDown" runat="server" Width="180px">
                    <asp:ListItem Value="&quot;robotolight&quot;" Text="Roboto Light"> </asp:ListItem>
                    <asp:ListItem Value="&quot;robotomedium&quot;" Text="Roboto Medium"> </asp:ListItem>
                    <asp:ListItem Value="&quot;robotoregular&quot;" Text="Roboto Regular"> </asp:ListItem>
                    <asp:ListItem Value="&quot;robotothin&quot;" Text="Roboto Thin"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Arial&quot;" Text="Arial"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Times New Roman&quot;" Text="Times New Roman"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Arial Narrow&quot;" Text="Arial Narrow"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Arial Rounded MT Bold&quot;" Text="Arial Rounded MT Bold"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Courier&quot;" Text="Courier "> </asp:ListItem>
                    <asp:ListItem Value="&quot;Comic Sans MS&quot;" Text="Comic Sans MS"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Bauhaus 93&quot;" Text="Bauhaus 93"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Lucida Sans&quot;" Text="Lucida Sans"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Lucida Console&quot;" Text="Lucida Console"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Microsoft Sans Serif&quot;" Text="Microsoft Sans Serif"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Modern&quot;" Text="Modern"> </asp:ListItem>
                    <asp:ListItem Value="&quot;OCR A Extended&quot;" Text="OCR A Extended"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Script&quot;" Text="Script"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Tw Cen MT&quot;" Text="Tw Cen MT"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Verdana&quot;" Text="Verdana"> </asp:ListItem>
                    <asp:ListItem Value="&quot;White Rabbit&quot;" Text="White Rabbit"> </asp:ListItem>
                    <asp:ListItem Value="&quot;Webdings&quot;" Text="Webdings"> </asp:ListItem>
                </asp:DropDownList>

                <asp:Label runat="server" Text="<%$ Resources:Resource,CONFIG_PANEL_SIZE %>"></asp:Label>
                <asp:Label runat="server" Text=":"></asp:Label>
                <asp:TextBox ID="FontSizeTextBox" runat="server" Width="100px"></asp:TextBox>
            </Content>
        </UserControl:ConfigRowControl>

        <UserControl:ConfigRowControl ID="ConfigRowTransparency" runat="server" Subtitle="" Title="<%$ Resources:Resource,TRANSPARENCY %>">
            <Content>
                <asp:Label runat="server" Text="<%$ Resources:Resource,BACKGROUND %>"></asp:Label>
                 <asp:Label runat="server" Text=":"></asp:Label>
                <asp:TextBox ID="TransperencyTextbox" runat="server" Width="100px" />
                <asp:Label runat="server" Font-Size="9pt" Text="<%$ Resources:Resource,CONFIG_PANEL_TRANSPARENCY_DESC %>"></asp:Label>
            </Content>
        </UserControl:ConfigRowControl>

        <UserControl:ConfigRowControl ID="ConfigRowAlignment" runat="server" Subtitle="" Title="<%$ Resources:Resource,CONFIG_PANEL_ALIGNMENT %>">
            <Content>
                <asp:Label ID="AlignmentLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_PANEL_ALIGNMENT_LABEL %>"></asp:Label>
                <asp:RadioButtonList ID="AlignmentDropDown" RepeatDirection="Horizontal" runat="server">
                    <asp:ListItem Value="0" Text="<%$ Resources:Resource,CONFIG_PANEL_ALIGNMENT_CHOICE_CENTER %>"/>
                    <asp:ListItem Value="1" Text="<%$ Resources:Resource,CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT %>" />
                </asp:RadioButtonList>
            </Content>
        </UserControl:ConfigRowControl>

        <UserControl:BoolControl ID="LabelType" runat="server" Title="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE %>">
            <Content>
                <asp:DropDownList ID="LabelTypeDropDown" runat="server">
                    <asp:ListItem Value="0" Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_CHOICE_MODE %>"/>
                    <asp:ListItem Value="1" Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_CHOICE_TEXT %>"/>
                    <asp:ListItem Value="2" Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_CHOICE_AGE %>"/>
                    <asp:ListItem Value="3" Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_CHOICE_COUNTDOWN %>"/>
                </asp:DropDownList>
            </Content>
            <Redirections>
                <UserControl:ConfigSubRowControl ID="ConfigSubRowModeText" runat="server" Title="" Refresh="true" SpecialItemSetting="true" OnSpecialItemSetting="OnSpecialitemSetting"
                    Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_LABEL_TEXT %>"/>
                <UserControl:ConfigSubRowControl ID="ConfigSubRowModeAge" runat="server" Title="" Refresh="true" SpecialItemSetting="true" OnSpecialItemSetting="OnSpecialitemSetting"
                    Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_LABEL_AGE %>"/>
                <UserControl:ConfigSubRowControl ID="ConfigSubRowModeCountDown" runat="server" Title="" Refresh="true" SpecialItemSetting="true" OnSpecialItemSetting="OnSpecialitemSetting"
                    Text="<%$ Resources:Resource,CONFIG_PANEL_LABEL_TYPE_LABEL_COUNTDOWN %>"/>
            </Redirections>
        </UserControl:BoolControl>

        <UserControl:ConfigRowControl ID="ConfigRowColor" runat="server" Subtitle="<%$ Resources:Resource,CONFIG_COLOR_HINT %>"  Visible="false"    Title="<%$ Resources:Resource,CONFIG_COLOR %>" >
            <Content>
                <UserControl:ConfigTabPrgControl ID="PrgColor" runat="server" ButtonText="Valeur" Title="Valeur" ValueType="color">
                </UserControl:ConfigTabPrgControl>
            </Content>
        </UserControl:ConfigRowControl>
        <UserControl:ConfigRowControl ID="ConfigRowColor2" runat="server" Subtitle="<%$ Resources:Resource,CONFIG_HIGHIGHT_COLOR_HINT %>"  Visible="false"    Title="<%$ Resources:Resource,CONFIG_COLOR_HL %>" >
            <Content>
                <UserControl:ColorChooserControl ID="ColorControl2" runat="server" />
            </Content>
        </UserControl:ConfigRowControl>
        <UserControl:ConfigRowControl ID="ConfigRowBG" runat="server" Subtitle="<%$ Resources:Resource,CONFIG_PANEL_IMAGE_PICTURE_DESC %>" Title="<%$ Resources:Resource,BACKGROUND %>">
            <Content>
                <UserControl:PrgEditControl ID="PrgBG" runat="server" PrgReturnType="bg" tabBG="true"/>
            </Content>
        </UserControl:ConfigRowControl>
        <UserControl:ConfigRowControl ID="ConfigRowMinMax" runat="server" Subtitle="" Title="<%$ Resources:Resource,MIN_MAX %>">
            <Content>
                <asp:TextBox ID="MinimumTextbox" runat="server" MaxLength="6" Width="50px">-100</asp:TextBox>&nbsp;ï¿½&nbsp;<asp:TextBox
                    ID="MaximumTextbox" runat="server" MaxLength="6" Width="50px">100</asp:TextBox>
            </Content>
        </UserControl:ConfigRowControl>
        <UserControl:ConfigRowControl ID="ConfigRowPosition" runat="server" Subtitle="" Title="<%$ Resources:Resource,CONFIG_POSITION %>"  >
            <Content>
            <table>
                <tr>
                    <td><UserControl:Label ID="TopLabel" runat="server" Title="<%$ Resources:Resource,TOP %>"/></td>
                    <td><asp:TextBox ID="TopTextbox" runat="server" MaxLength="6" Width="50px">100</asp:TextBox></td>
                    <td><UserControl:Label ID="LeftLabel" runat="server" Title="<%$ Resources:Resource,LEFT %>"/></td>
                    <td><asp:TextBox ID="LeftTextbox" runat="server" MaxLength="6" Width="50px">10</asp:TextBox></td>
                    <td><UserControl:Label ID="WidthLabel" runat="server" Title="<%$ Resources:Resource,WIDTH %>"/></td>
                    <td><asp:TextBox ID="WidthTextbox" runat="server" MaxLength="6" Width="50px">100</asp:TextBox></td>
                    <td><UserControl:Label ID="HeightLabel" runat="server" Title="<%$ Resources:Resource,HEIGHT %>"/></td>
                    <td><asp:TextBox ID="HeightTextbox" runat="server" MaxLength="6" Width="50px">100</asp:TextBox></td>
                    <td><UserControl:Label ID="ZindexrLabel" runat="server" Title="<%$ Resources:Resource,ZINDEX %>"/></td>
                    <td><asp:TextBox ID="ZindexTextbox" runat="server" MaxLength="6" Width="50px">5000</asp:TextBox></td>
                </tr>

            </table>
            <asp:CheckBox ID="DisplayCheckbox" runat="server" Text="<%$ Resources:Resource,DISPLAY %>" />
            </Content>
        </UserControl:ConfigRowControl>
        <UserControl:ConfigRowControl ID="ConfigRowLink" runat="server" Subtitle="" Title="<%$ Resources:Resource,LINK %>" >
            <Content>
            <table>
                <tr>
                    <td><UserControl:Label ID="PageHeaderLinkLabel" runat="server" Title="LINK"/></td>
                    <td style="width:250px"><asp:TextBox ID="LinkActionTextbox" runat="server" MaxLength="50" /></td>
                </tr>
            </table>
            </Content>
        </UserControl:ConfigRowControl>

        <UserControl:ConfigRowControl ID="ConfigRowButtonMode" runat="server" Title="<%$ Resources:Resource,CONFIG_PANEL_BUTTON_TYPE %>">
            <Content>
                <asp:DropDownList ID="ButtonModeDropDown" runat="server">
                    <asp:ListItem Value="0" Text="<%$ Resources:Resource,CONFIG_PANEL_BUTTON_TYPE_CHOICE_BUTTON %>"/>
                    <asp:ListItem Value="1" Text="<%$ Resources:Resource,CONFIG_PANEL_BUTTON_TYPE_CHOICE_LINK %>"/>
                </asp:DropDownList>
            </Content>
        </UserControl:ConfigRowControl>

</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ConfigContentPlaceHolder2" runat="Server">
    <UserControl:ConfigRowControl ID="ConfigRowEdit" runat="server" Title="<%$ Resources:Resource,CONFIG_CONTROL %>">
        <Content>
            <asp:ImageButton ID="DeleteButton" ImageUrl="~/Graphics/Button/deleteButton.png"
                AlternateText="Delete" runat="server" OnClick="OnDeleteButtonClick" />
            <asp:ImageButton ID="SaveButton" ImageUrl="~/Graphics/Button/save.png" AlternateText="<%$ Resources:Resource,CONFIG_COMMON_CONFIGURATION_SAVE_BUTTON %>"
                runat="server" OnClick="OnSaveButtonClick" OnClientClick="return uiControls.checkTextfieldsBeforeSave();"/>
        </Content>
    </UserControl:ConfigRowControl>
</asp:Content>
