<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetDirector_ConfigDirector" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/FloatControl.ascx" TagPrefix="uc" TagName="FloatControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Config/DirectorControl.ascx" TagPrefix="uc" TagName="DirectorControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabShare.ascx" TagPrefix="uc" TagName="ConfigTabShare" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabDiretor" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowShortDesc" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxShortDesc" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowValue" runat="server">
                <Content>
                    <uc:DirectorControl ID="DirectorValue" runat="server" />
                    <asp:UpdatePanel ID="UpdatePanelPresets" runat="server">
                        <ContentTemplate>
                            <div id="DivButtonPresets" runat="server">
                                <uc:Button ID="ButtonPresets" runat="server" OnClick="ButtonPresetsClicked" />
                            </div>
                        </ContentTemplate>
                    </asp:UpdatePanel>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowUnit" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxUnit" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRoomSize" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxArea" runat="server" />
                    <uc:Button ID="ButtonJumpToEcology" runat="server" OnClick="ButtonJumpToEcology_OnClick" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowEISDataType" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxEISDataType" runat="server" Rows="1">
                        <asp:ListItem Value="1" /><asp:ListItem Value="2" /><asp:ListItem Value="3" /><asp:ListItem Value="4" />
                        <asp:ListItem Value="5" /><asp:ListItem Value="6" /><asp:ListItem Value="7" /><asp:ListItem Value="8" />
                        <asp:ListItem Value="9" /><asp:ListItem Value="10" /><asp:ListItem Value="11" /><asp:ListItem Value="13" />
                        <asp:ListItem Value="14" /><asp:ListItem Value="15" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowValueFormat" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxValueFormat" runat="server" Rows="1">
                        <asp:ListItem Value="0" /><asp:ListItem Value="0.0" /><asp:ListItem Value="0.00" /><asp:ListItem Value="0.000" />
                        <asp:ListItem Value="0.0000" /><asp:ListItem Value="00" /><asp:ListItem Value="00.0" /><asp:ListItem Value="00.00" />
                        <asp:ListItem Value="00.000" /><asp:ListItem Value="000" /><asp:ListItem Value="000.0" /><asp:ListItem Value="000.00" />
                        <asp:ListItem Value="000.000" /><asp:ListItem Text="#'##0" Value="#,##0" /><asp:ListItem Text="#'##0.0" Value="#,##0.0" />
                        <asp:ListItem Text="#'##0.00" Value="#,##0.00" /><asp:ListItem Text="#'##0.000" Value="#,##0.000" /><asp:ListItem Value="" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMeteo" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxMeteo" runat="server" />
                    <asp:UpdatePanel ID="UpdatePanelConfigMeteo" runat="server">
                        <ContentTemplate>
                            <div id="DivButtonConfigMeteo" runat="server">
                                <uc:Button ID="ButtonConfigMeteo" runat="server" OnClick="ButtonConfigMeteoClicked" />
                            </div>
                        </ContentTemplate>
                    </asp:UpdatePanel>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMinMaxValue" runat="server">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowMinValue" runat="server"><Content><uc:FloatControl ID="FloatMinValue" runat="server" /></Content></uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowMaxValue" runat="server"><Content><uc:FloatControl ID="FloatMaxValue" runat="server" /></Content></uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowSteps" runat="server">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowFastSteps" runat="server"><Content><uc:FloatControl ID="FloatFastSteps" runat="server" /></Content></uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowSlowSteps" runat="server"><Content><uc:FloatControl ID="FloatSlowSteps" runat="server" /></Content></uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRuleInput" runat="server">
                <Content>
                    <uc:PrgEditControl ID="PrgRuleInput" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRuleOutput" runat="server">
                <Content>
                    <uc:PrgEditControl ID="PrgRuleOutput" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowNonEcoMode" runat="server">
                <Content>
                    <div id="EcoModeDiv" runat="server">
                        <uc:ConfigSubRowControl ID="ConfigSubNonEcoMode" runat="server"><Content><uc:BoolControl ID="BoolEcoMode" runat="server" /></Content></uc:ConfigSubRowControl>
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLocalFunction" runat="server">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowIsCooling" runat="server"><Content><uc:BoolControl ID="BoolIsCooling" runat="server" /></Content></uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowIsAutoCooling" runat="server"><Content><asp:Label ID="LabelIsAutoCooling" runat="server" /></Content></uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLocal" runat="server"><Content><uc:BoolControl ID="BoolLocal" runat="server" /></Content></uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTemperatureSet" runat="server"><Content><asp:TextBox ID="TextBoxTemperatureSet" runat="server" /></Content></uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabCustomParameters" runat="server">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabShare ID="ConfigTabShare" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabGraphics" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderGraphics" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
    <uc:Button ID="ButtonIsCoolingSingle" runat="server" OnClick="ButtonIsCoolingSingle_OnClick" />
    <uc:Button ID="ButtonIsCoolingAll" runat="server" OnClick="ButtonIsCoolingAll_OnClick" />
</asp:Content>
