<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetDimmer_ConfigDimmer" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/IntegerControl.ascx" TagPrefix="uc" TagName="IntegerControl" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%@ Register Src="~/UserControls/AnimatedListElements.ascx" TagPrefix="uc" TagName="AnimatedListElements" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabShare.ascx" TagPrefix="uc" TagName="ConfigTabShare" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabDimmer" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowDotNotFade" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolFading" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAutoOffSpeed" runat="server">
                <Content>
                    <uc:IntegerControl ID="IntAutoOffSpeed" runat="server" MinValue="0" MaxValue="255" DefaultValue="250" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMinMaxValue" runat="server">
                <Content>
                    <uc:Slider ID="IntMinValue" runat="server" MinVal="0" MaxVal="100" />
                    <uc:Slider ID="IntMaxValue" runat="server" MinVal="0" MaxVal="100" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowCentralFunction" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolGroupAll" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLocalFunction" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolLocal" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowGreenSwitch" runat="server">
                <Content>
                    <uc:AnimatedListElements ID="SelectionGreenSwitchTurnOff" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowDimValueStartEndMin" runat="server">
                <Content>
                    <uc:Slider ID="SliderDimValueStart" runat="server" MinVal="0" MaxVal="100" />
                    <uc:Slider ID="SliderDimValueEnd" runat="server" MinVal="0" MaxVal="100" />
                    <uc:ConfigSubRowControl ID="ConfigSubRowSliderDimValueMin" runat="server">
                        <Content>
                            <uc:Slider ID="SliderDimValueMin" runat="server" MinVal="0" MaxVal="100" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowSliderDimOnValue" runat="server">
                        <Content>
                            <uc:Slider ID="SliderDimOnValue" runat="server" MinVal="0" MaxVal="100" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowDimSpeed" runat="server">
                <Content>
                    <asp:DropDownList ID="ListBoxDimSpeed" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabShare ID="ConfigTabShare" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
