<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true"
    CodeFile="ConfigAlarmZone.aspx.cs" Inherits="Panels_Computer_Assistants_Alarm_ConfigAlarmZone" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="ITWC" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="ITWC" %>
<%@ Register Src="~/Panels/Computer/Assistants/Alarm/AlarmSectionEntry.ascx" TagName="AlarmSectionEntry"
    TagPrefix="ITWC" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagName="PrgEditControl" TagPrefix="ITWC" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagName="PopUpOneTextBox" TagPrefix="ITWC" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="ButtonControl" TagPrefix="ITWC" %>
<%@ Register Src="~/UserControls/AnimatedListElements.ascx" TagName="AnimatedListElementsControl" TagPrefix="ITWC" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("~/css/altavio-alarm.css?rev16382")%>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

    <!-- Config -->
    <ITWC:ConfigTabControl ID="ConfigTabConfig" 
        runat="server"
        Title="<%$Resources:Resource, CONFIG_ALARM_CONFIGURATION %>" 
        Tab="<%$Resources:Resource, CONFIG_ALARM_SETTINGS %>" 
        HideSaveButton="False"
        >
        <Content>

            <ITWC:ConfigRowControl 
                ID="AlarmName"
                Title="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_NAME%>" 
                Subtitle="Name" 
                runat="server">
                <Content>
                    <asp:Label 
                        ID="IDNameLabel" 
                        style="font-weight: bold" 
                        runat="server" />
                </Content>
            </ITWC:ConfigRowControl>


            <ITWC:ConfigRowControl 
                 ID="AlarmBeschreibung" 
                 Title="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_DESCRIPTION%>" 
                 Subtitle="<%$Resources:Resource, DESCRIPTION%>" 
                 runat="server">
                <Content>
                    <asp:TextBox 
                        ID="DescriptionTextBox" 
                        Width="50%"
                        runat="server" />
                </Content>
            </ITWC:ConfigRowControl>


            <ITWC:ConfigRowControl 
                 ID="ConfigRowBuildingSection" 
                 Title="<%$Resources:Resource, BUILDING_SECTION%>" 
                 Subtitle="<%$Resources:Resource, CONFIG_ALARM_BUILDING_SECTION_DESC%>" 
                 runat="server">
                <Content>
                    <asp:DropDownList 
                        ID="DropBoxBuildingSection" 
                        Width="50%"
                        runat="server" />
                </Content>
            </ITWC:ConfigRowControl>


            <ITWC:ConfigRowControl 
                 ID="AlarmDelay" 
                 Title="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_DELAY%>" 
                 Subtitle="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_DELAY_DESCRIPTION%>" 
                 runat="server">
                <Content>
                    <div style="width: 100%; height: 100%">
                        <ITWC:AnimatedListElementsControl 
                             ID="SelectionAlarmDelay" runat="server" />
                    </div>
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                 ID="AlarmMaxDur" 
                 Title="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_DURATION%>" 
                 Subtitle="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_DURATION_DESCRIPTION%>" 
                 runat="server">
                <Content>
                    <div style="width: 100%; height: 100%">
                        <ITWC:AnimatedListElementsControl 
                             ID="SelectionAlarmMaxDur" runat="server" />
                    </div>
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                 ID="AlarmArmDelay" 
                 Title="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY%>" 
                 Subtitle="<%$Resources:Resource, CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY_DESCRIPTION%>" 
                 runat="server">
                <Content>
                    <div style="width: 100%; height: 100%">
                        <ITWC:AnimatedListElementsControl 
                             ID="SelectionAlarmArmDelay" runat="server" />
                    </div>
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                 ID="ConfigRowDelete" 
                 Title="<%$Resources:Resource, CONFIG_ALARM_DELETE%>" 
                 Subtitle="<%$Resources:Resource, CONFIG_ALARM_DELETE_DESC%>" 
                 runat="server">
                <Content>
                    <div style="float: right">
                        <ITWC:ButtonControl 
                            ID="DeleteButton" 
                            Width="205" 
                            Color="Red" 
                            Text="<%$Resources:Resource, BUTTON_DELETE%>" 
                            OnClick="DeleteButton_OnClick" 
                            runat="server" />
                    </div>
                </Content>
            </ITWC:ConfigRowControl>

        </Content>
    </ITWC:ConfigTabControl>


    <ITWC:ConfigTabControl ID="ConfigTabSections" 
        runat="server"
        Title="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_CONFIGURATION %>" 
        Tab="<%$Resources:Resource, CONFIG_ALARM_SECTIONS %>" 
        HideSaveButton="False">
        <Content>
            
             
    <ITWC:PopUpOneTextBox ID="PopUpNew"
                                  runat="server" />

            <asp:Panel ID="NoELementPanel"
                runat="server"
                Visible="false">
                <asp:Label
                    runat="server"
                    Text="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_NONE%>"/>
            </asp:Panel> 

            
            <asp:Panel ID="VerticalLabelsPanel" class="alarm-VerticalPanel" runat="server">
                <asp:Panel ID="LabelMainPanel" class="Left" runat="server">

                    <asp:Panel ID="LabelContainer1"
                        class="LabelContainer"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_DIRECT_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_DIRECT %>" />
                    </asp:Panel>
                    <asp:Panel ID="LabelContainer2"
                        class="LabelContainer"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_ALARM_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM %>" />
                    </asp:Panel>
                    <asp:Panel ID="LabelContainer3"
                        class="LabelContainer"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_PREALARM_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_PREALARM %>" />
                    </asp:Panel>
                    <asp:Panel ID="LabelContainer4"
                        class="LabelContainer"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTIONS_GROUP_TECHNICAL_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_TECHNICAL %>" />
                    </asp:Panel>

                       <asp:Panel ID="LabelContainer6"
                        class="LabelContainer"
                        style="margin-right: 0; width: 80px;"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTION_REDUNDANCY_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_SECTION_REDUNDANCY %>" />
                    </asp:Panel>
                    
                    <asp:Panel ID="LabelContainer5"
                        class="LabelContainer"
                        style="margin-left: 5px; width: 75px; border-left: 0px;"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTION_ROW_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_SECTION_ROW %>" />
                    </asp:Panel>
                 
                   
                    <asp:Panel ID="LabelContainer7"
                        class="LabelContainer"
                        style="margin-right: 0; width: 80px;"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, CONFIG_ALARM_SECTION_POSITION_TOOLTIP%>" 
                            Text="<%$Resources:Resource, CONFIG_ALARM_SECTION_POSITION %>" />
                    </asp:Panel>
                    
                     
                    <asp:Panel ID="LabelContainer8"
                        class="LabelContainer"
                        style="margin-right: 0; width: 43px;"
                        runat="server">
                        <asp:Label runat="server" 
                            CssClass="alarm-VerticalText"
                            ToolTip="<%$Resources:Resource, BUTTON_CONFIGURE%>" 
                            Text="<%$Resources:Resource, BUTTON_CONFIGURE%>" />
                    </asp:Panel>
                    

                </asp:Panel>

            </asp:Panel>


            
            <asp:Panel CssClass="alarm-Section-Container" runat="server">
                <asp:PlaceHolder ID="PlaceHolderSections" runat="server"></asp:PlaceHolder>
            </asp:Panel>
            
            
            <asp:Panel runat="server" 
                style="border-top: 1px solid white;border-bottom: 1px solid white"
                Height="40px">
                <ITWC:ButtonControl 
                            ID="AddNewSectionButton" 
                            Width="698" 
                            Height="40" 
                            Symbol="tmi-plus" 
                            OnClick="AddNewSectionButton_OnClick" 
                            runat="server" />
            </asp:Panel>


        </Content>
    </ITWC:ConfigTabControl>

    <ITWC:ConfigTabControl ID="ConfigTabAlarmPrg" 
        runat="server"
        Title="<%$Resources:Resource, CONFIG_ALARM_TAB_PROGRAM_DESC %>" 
        Tab="<%$Resources:Resource, CONFIG_ALARM_TAB_PROGRAM %>" 
        HideSaveButton="False">
        <Content>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM%>" 
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgAlarm" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_PRE%>" 
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_PRE_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgPreAlarm" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_TECH%>" 
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_TECH_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgTechAlarm" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE%>"
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_DEACTIVATE_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgDeaktivate" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE%>"
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_ACTIVATE_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgAktivate" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_OFF%>" 
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_OFF_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgAlarmOff" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

            <ITWC:ConfigRowControl 
                Title="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_RESET%>" 
                Subtitle="<%$Resources:Resource, CONFIG_ALARM_PROGRAM_ALARM_RESET_DESC%>" 
                runat="server">
                <Content>
                    <ITWC:PrgEditControl ID="PrgReset" runat="server" />
                </Content>
            </ITWC:ConfigRowControl>

        </Content>
    </ITWC:ConfigTabControl>

</asp:Content>
