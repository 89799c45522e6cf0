<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Panel_EditItem" ValidateRequest="false" %>
<%@ Register Src="~/Panels/Computer/Panel/EditPanelTabCommonControl.ascx" TagPrefix="uc" TagName="EditPanelTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/ColorChooserControl.ascx" TagPrefix="uc" TagName="ColorChooserControl" %>
<%@ Register Src="~/UserControls/Config/IconChooserControl.ascx" TagPrefix="uc" TagName="IconChooserControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:Panel ID="MainPanelElement" runat="server">
        <uc:EditPanelTabCommonControl ID="GeneralTab" runat="server" HideDuplicate="true" />
        <uc:ConfigTabControl ID="ConfigTabLabel" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRowText" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="PrgText" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowFont" runat="server">
                    <Content>
                    <asp:DropDownList ID="FontTypeDropDown" runat="server">
                        <asp:ListItem Value="&quot;robotolight&quot;" Text="Roboto Light" />
                        <asp:ListItem Value="&quot;robotomedium&quot;" Text="Roboto Medium" />
                        <asp:ListItem Value="&quot;robotoregular&quot;" Text="Roboto Regular" />
                        <asp:ListItem Value="&quot;robotothin&quot;" Text="Roboto Thin" />
                        <asp:ListItem Value="&quot;Arial&quot;" Text="Arial" />
                        <asp:ListItem Value="&quot;Times New Roman&quot;" Text="Times New Roman" />
                        <asp:ListItem Value="&quot;Arial Narrow&quot;" Text="Arial Narrow" />
                        <asp:ListItem Value="&quot;Arial Rounded MT Bold&quot;" Text="Arial Rounded MT Bold" />
                        <asp:ListItem Value="&quot;Courier&quot;" Text="Courier" />
                        <asp:ListItem Value="&quot;Comic Sans MS&quot;" Text="Comic Sans MS" />
                        <asp:ListItem Value="&quot;Bauhaus 93&quot;" Text="Bauhaus 93" />
                        <asp:ListItem Value="&quot;Lucida Sans&quot;" Text="Lucida Sans" />
                        <asp:ListItem Value="&quot;Lucida Console&quot;" Text="Lucida Console" />
                        <asp:ListItem Value="&quot;Microsoft Sans Serif&quot;" Text="Microsoft Sans Serif" />
                        <asp:ListItem Value="&quot;Modern&quot;" Text="Modern" />
                        <asp:ListItem Value="&quot;OCR A Extended&quot;" Text="OCR A Extended" />
                        <asp:ListItem Value="&quot;Script&quot;" Text="Script" />
                        <asp:ListItem Value="&quot;Tw Cen MT&quot;" Text="Tw Cen MT" />
                        <asp:ListItem Value="&quot;Verdana&quot;" Text="Verdana" />
                        <asp:ListItem Value="&quot;White Rabbit&quot;" Text="White Rabbit" />
                        <asp:ListItem Value="&quot;Webdings&quot;" Text="Webdings" />
                    </asp:DropDownList>
                    <asp:TextBox ID="FontSizeTextBox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowTransparency" runat="server">
                    <Content>
                    <asp:TextBox ID="TransperencyTextbox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowAllignment" runat="server">
                    <Content>
                    <asp:DropDownList ID="DropDownAllignment" runat="server">
                        <asp:ListItem Value="0" Text="0" />
                        <asp:ListItem Value="1" Text="1" />
                        <asp:ListItem Value="2" Text="2" />
                    </asp:DropDownList>
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabButton" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRow1" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonText" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow2" runat="server">
                    <Content>
                    <asp:DropDownList ID="ButtonFontDropdown" runat="server">
                        <asp:ListItem Value="&quot;robotolight&quot;" Text="Roboto Light" />
                        <asp:ListItem Value="&quot;robotomedium&quot;" Text="Roboto Medium" />
                        <asp:ListItem Value="&quot;robotoregular&quot;" Text="Roboto Regular" />
                        <asp:ListItem Value="&quot;robotothin&quot;" Text="Roboto Thin" />
                        <asp:ListItem Value="&quot;Arial&quot;" Text="Arial" />
                        <asp:ListItem Value="&quot;Times New Roman&quot;" Text="Times New Roman" />
                        <asp:ListItem Value="&quot;Arial Narrow&quot;" Text="Arial Narrow" />
                        <asp:ListItem Value="&quot;Arial Rounded MT Bold&quot;" Text="Arial Rounded MT Bold" />
                        <asp:ListItem Value="&quot;Courier&quot;" Text="Courier" />
                        <asp:ListItem Value="&quot;Comic Sans MS&quot;" Text="Comic Sans MS" />
                        <asp:ListItem Value="&quot;Bauhaus 93&quot;" Text="Bauhaus 93" />
                        <asp:ListItem Value="&quot;Lucida Sans&quot;" Text="Lucida Sans" />
                        <asp:ListItem Value="&quot;Lucida Console&quot;" Text="Lucida Console" />
                        <asp:ListItem Value="&quot;Microsoft Sans Serif&quot;" Text="Microsoft Sans Serif" />
                        <asp:ListItem Value="&quot;Modern&quot;" Text="Modern" />
                        <asp:ListItem Value="&quot;OCR A Extended&quot;" Text="OCR A Extended" />
                        <asp:ListItem Value="&quot;Script&quot;" Text="Script" />
                        <asp:ListItem Value="&quot;Tw Cen MT&quot;" Text="Tw Cen MT" />
                        <asp:ListItem Value="&quot;Verdana&quot;" Text="Verdana" />
                        <asp:ListItem Value="&quot;White Rabbit&quot;" Text="White Rabbit" />
                        <asp:ListItem Value="&quot;Webdings&quot;" Text="Webdings" />
                    </asp:DropDownList>
                    <asp:TextBox ID="ButtonSizeTextbox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonImage" runat="server">
                    <Content>
                    <uc:IconChooserControl ID="ButtonIconChooser" runat="server" />
                    <uc:Button ID="ButtonIconChooserAssistant" runat="server" />
                    <uc:Button ID="ButtonNoImage" runat="server" OnClick="ButtonNoImage_OnClick" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonPressed" runat="server">
                    <Content>
                    <asp:TextBox ID="ButtonPressedTextBox" runat="server" />
                    <uc:BoolControl ID="ButtonPressedBool" runat="server" />
                    <uc:Button ID="ButtonBoolPressed" runat="server" />
                    <asp:DropDownList ID="ButtonPressedDirectConnect" runat="server" />
                    <uc:Button ID="ButtonPressedConnectWith" runat="server" />
                    <asp:CheckBox ID="ButtonPressedInvertBackgroundCheckBox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonControllamp" runat="server">
                    <Content>
                    <asp:TextBox ID="ButtonControlLampTextBox" runat="server" />
                    <uc:BoolControl ID="ButtonControlLampBool" runat="server" />
                    <uc:Button ID="ButtonControlLampButton" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonBlink" runat="server">
                    <Content>
                    <asp:TextBox ID="ButtonBlinkTextBox" runat="server" />
                    <uc:BoolControl ID="ButtonBlinkpBool" runat="server" />
                    <uc:Button ID="ButtonBlinkAssistantButton" runat="server" />
                    <asp:TextBox ID="ButtonIntervalTextBox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonTransperency" runat="server">
                    <Content>
                    <asp:TextBox ID="ButtonOpacity" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonLinkOnClick" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonLinkOnClickPrg" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonCallOnClick" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonCallOnClickPrg" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabFrame" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRow3" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="PrgEditURL" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow4" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxHTML" runat="server" TextMode="MultiLine" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowScroll" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxScroll" runat="server" />
                    <uc:BoolControl ID="BoolFrameScrollable" runat="server" />
                    <uc:Button ID="ButtonFrameScrollable" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabImage" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRowImage" runat="server">
                    <Content>
                    <asp:CheckBox ID="ImageFromHB" runat="server" />
                    <asp:TextBox ID="TextBoxImageHouseBase" runat="server" />
                    <asp:CheckBox ID="ImageFromInternet" runat="server" />
                    <asp:TextBox ID="TextBoxImageInternet" runat="server" />
                    <asp:CheckBox ID="ImageFromIcon" runat="server" />
                    <uc:IconChooserControl ID="IconChooserControl" runat="server" />
                    <asp:DropDownList ID="DropDownWho" runat="server" AutoPostBack="true" OnSelectedIndexChanged="DropDownWho_OnSelectedIndexChanged" />
                    <asp:DropDownList ID="DropDownWhat" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowRefresh" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxRefresh" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabVideo" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRowCamera" runat="server">
                    <Content>
                    <asp:DropDownList ID="DropDownListCameraImageSource" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabKeypad" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRow5" runat="server">
                    <Content>
                    <asp:DropDownList ID="DropDownKeypadPasswordOrNormal" runat="server">
                        <asp:ListItem Value="false" Text="false" />
                        <asp:ListItem Value="true" Text="true" />
                    </asp:DropDownList>
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow6" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxKeypadKeys" runat="server" TextMode="MultiLine" />
                    <uc:Button ID="ButtonKeypadKeysAssistant" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow12" runat="server">
                    <Content>
                    <asp:DropDownList ID="KeypadFontDropdown" runat="server">
                        <asp:ListItem Value="&quot;robotolight&quot;" Text="Roboto Light" />
                        <asp:ListItem Value="&quot;robotomedium&quot;" Text="Roboto Medium" />
                        <asp:ListItem Value="&quot;robotoregular&quot;" Text="Roboto Regular" />
                        <asp:ListItem Value="&quot;robotothin&quot;" Text="Roboto Thin" />
                        <asp:ListItem Value="&quot;Arial&quot;" Text="Arial" />
                        <asp:ListItem Value="&quot;Times New Roman&quot;" Text="Times New Roman" />
                        <asp:ListItem Value="&quot;Arial Narrow&quot;" Text="Arial Narrow" />
                        <asp:ListItem Value="&quot;Arial Rounded MT Bold&quot;" Text="Arial Rounded MT Bold" />
                        <asp:ListItem Value="&quot;Courier&quot;" Text="Courier" />
                        <asp:ListItem Value="&quot;Comic Sans MS&quot;" Text="Comic Sans MS" />
                        <asp:ListItem Value="&quot;Bauhaus 93&quot;" Text="Bauhaus 93" />
                        <asp:ListItem Value="&quot;Lucida Sans&quot;" Text="Lucida Sans" />
                        <asp:ListItem Value="&quot;Lucida Console&quot;" Text="Lucida Console" />
                        <asp:ListItem Value="&quot;Microsoft Sans Serif&quot;" Text="Microsoft Sans Serif" />
                        <asp:ListItem Value="&quot;Modern&quot;" Text="Modern" />
                        <asp:ListItem Value="&quot;OCR A Extended&quot;" Text="OCR A Extended" />
                        <asp:ListItem Value="&quot;Script&quot;" Text="Script" />
                        <asp:ListItem Value="&quot;Tw Cen MT&quot;" Text="Tw Cen MT" />
                        <asp:ListItem Value="&quot;Verdana&quot;" Text="Verdana" />
                        <asp:ListItem Value="&quot;White Rabbit&quot;" Text="White Rabbit" />
                        <asp:ListItem Value="&quot;Webdings&quot;" Text="Webdings" />
                    </asp:DropDownList>
                    <asp:TextBox ID="KeypadFontSizeTextbox" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabSlider" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRow7" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxSliderCurrentValue" runat="server" />
                    <uc:Button ID="ButtonSliderCurrentValue" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow9" runat="server">
                    <Content>
                    <asp:DropDownList ID="DropDownListSliderAlignment" runat="server">
                        <asp:ListItem Value="leftright" Text="leftright" />
                        <asp:ListItem Value="topdown" Text="topdown" />
                        <asp:ListItem Value="bottomup" Text="bottomup" />
                    </asp:DropDownList>
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowSliderValue" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxSliderMinValue" runat="server" />
                    <asp:TextBox ID="TextBoxSliderMaxValue" runat="server" />
                    <asp:TextBox ID="TextBoxSliderStepVal" runat="server" />
                    <asp:TextBox ID="TextBoxSliderUnit" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRow10" runat="server">
                    <Content>
                    <asp:TextBox ID="TextBoxSliderOpaque" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabColor" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRowColorBackground" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="Background" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorForeground" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="Foreground" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorBlinkBG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="BlinkBG" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorBlinkFG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="BlinkFG" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorBGPressed" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="BGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorFGPressed" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="FGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorKeyPadCFG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="KeypadCFGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorKeyPadCBG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="KeypadCBGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorKeyPadOKFG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="KeypadOKFGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorKeyPadOKBG" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="KeypadOKBGPressed" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowColorSliderValue" runat="server">
                    <Content>
                    <uc:ColorChooserControl ID="Slidervalue" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
        <uc:ConfigTabControl ID="ConfigTabPrg" runat="server">
            <Content>
                <uc:ConfigRowControl ID="ConfigRowButtonPrgOnClick" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonPrgOnClick" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowButtonPrgOnPress" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonPrgOnPress" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
                <uc:ConfigRowControl ID="ConfigRowKeyPadProgram" runat="server">
                    <Content>
                    <uc:PrgEditControl ID="ButtonPrgProgram" runat="server" />
                    </Content>
                </uc:ConfigRowControl>
            </Content>
        </uc:ConfigTabControl>
    </asp:Panel>
</asp:Content>
