<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master"
    AutoEventWireup="true" CodeFile="ConfigIdentity.aspx.cs"
    Inherits="Panels_Computer_Assistants_IdentityManagement_ConfigIdentity" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="ib" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowEmptyControl.ascx" TagPrefix="ib" TagName="ConfigEmptyRow" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="ib" TagName="ConfigRow" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="ib" TagName="ConfigTab" %>
<%@ Register Src="~/UserControls/Config/ConfigTabsControl.ascx" TagPrefix="ib" TagName="ConfigTabs" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="ib" TagName="ConfigSubRow" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="ib" TagName="BoolRow" %>

<%@ Register src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" tagname="WeekControl" tagprefix="ib" %>
<%@ Register src="RoundButtonControl.ascx" tagname="RoundButtonControl" tagprefix="ib" %>
<%@ Register Src="TokenAssociationControl.ascx" TagName="TokenAssociationControl" TagPrefix="ib" %>

<%@ Register Src="CategoryAndAttributeControl.ascx" TagName="CategoryAndAttributeControl" TagPrefix="ib" %>
<%@ Register Src="ConfigAttributes.ascx" TagName="ConfigAttributes" TagPrefix="ib" %>
<%@ Reference Control="TokenEntry.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css" + CacheControl.CSS)%>"/> 
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-identities.css" + CacheControl.CSS)%>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <ib:ConfigTab runat="server" ID="EditIdentityTab" Tab="<%$ Resources:Resource, CONFIG_IDENTITY%>">
    <Content>

        <%-- General Identity details --%>
        <ib:ConfigRow runat="server" ID="ConfigRowDescription" Title="<%$ Resources: Resource, CONFIG_DESCRIPTION%>" Subtitle="">
            <Content>
                    <asp:TextBox runat="server" ID ="TextBoxDescription" Width="100%"></asp:TextBox>
            </Content>
        </ib:ConfigRow>

        <%-- Identity set to active --%>
        <ib:ConfigRow ID="ActiveRow" runat="server" Title="<%$ Resources:Resource, CONFIG_IDENTETIES_ACTIVE %>" Subtitle="<%$ Resources:Resource, CONFIG_IDENTETIES_ACTIVE_DESC %>">
            <Content>
                <div class="right-Button">
                    <ib:BoolRow ID="EntryActive" OnWidth="100" OffWidth="100" runat="server" OnText="<%$ Resources:Resource, BUTTON_ACTIVATED %>" OffText="<%$ Resources:Resource, BUTTON_DEACTIVATED %>"/>
                </div>
            </Content>
        </ib:ConfigRow>


        <%-- Category for the identity --%>
        <ib:ConfigRow ID="ConfigRowCategory" runat="server" Title="<%$ Resources: Resource, CONFIG_IDENTITIES_CATEGORY %>" Subtitle="<%$ Resources: Resource, CONFIG_IDENTITIES_CATEGORY_DESC %>">
            <Content>
                    <asp:DropDownList runat="server" ID="CategoryDropdown" CssClass="DropDown" />
                    <div class="right-Button">
                        <ib:Button runat="server" Symbol="tmi-settings" Color="blue" ID="ConfigCategories" Width="45" Height="35" OnClick="ConfigCategories_OnClick" Tooltip="<%$ Resources: Resource, CONFIG_IDENTITY_CATEGORIES_EDIT %>" />
                    </div>
            </Content>
        </ib:ConfigRow>


        <%-- Delete this identity --%>
        <ib:ConfigRow ID="ConfigRowDeleteIdentity" runat="server" Title="<%$ Resources:Resource, DELETE %>">
            <Content>
                <div>
                    <div class="right-Button">
                        <ib:Button runat="server" ID="ButtonDelteIdentity" Width="150" Height="40" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDelteIdentity_OnClick"/>
                    </div>
                </div>
            </Content>
        </ib:ConfigRow>

    </Content>
    </ib:ConfigTab>


    <%-- Time-period management tab --%>
    <ib:ConfigTab runat="server" ID="ConfigTabTime" Title="<%$ Resources: Resource, CONFIG_IDENTITY_DATE_TIME_DESC%>" Subtitle="" Tab="<%$ Resources: Resource, CONFIG_IDENTITY_DATE_TIME%>">
        <Content>

            <%-- None or every day of week --%>
            <ib:ConfigRow ID="ConfigRowWeekdays" runat="server" Title="<%$ Resources: Resource, CONFIG_TIMESWITCH_ACTIVE_DAYS %>" Subtitle="">
                <Content>
                    <ib:WeekControl ID="Week" runat="server"/>
                </Content>
            </ib:ConfigRow>


            <%-- Time management --%>
            <ib:ConfigRow ID="ConfigRowTime" runat="server" Title="<%$ Resources: Resource, TIME %>" Subtitle="<%$ Resources: Resource, CONFIG_IDENTITY_TIME_MANAGMENT_DESC %>">
                <Content>
                    <asp:Panel ID="TimeHolder" runat="server">
                        <ib:RoundButtonControl ID="hour0" runat="server" Text="00" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour1" runat="server" Text="01" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour2" runat="server" Text="02" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour3" runat="server" Text="03" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour4" runat="server" Text="04" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour5" runat="server" Text="05" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour6" runat="server" Text="06" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour7" runat="server" Text="07" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour8" runat="server" Text="08" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour9" runat="server" Text="09" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour10" runat="server" Text="10" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour11" runat="server" Text="11" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour12" runat="server" Text="12" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour13" runat="server" Text="13" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour14" runat="server" Text="14" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour15" runat="server" Text="15" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour16" runat="server" Text="16" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour17" runat="server" Text="17" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour18" runat="server" Text="18" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour19" runat="server" Text="19" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour20" runat="server" Text="20" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour21" runat="server" Text="21" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour22" runat="server" Text="22" PressColor="64D22D" />
                        <ib:RoundButtonControl ID="hour23" runat="server" Text="23" PressColor="64D22D" />
                    </asp:Panel>
                </Content>
            </ib:ConfigRow>

        </Content>
    </ib:ConfigTab>


    <%-- Token management tab --%>
    <ib:ConfigTab runat="server" ID="ConfigtabTokens" Title="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN_MANAGEMENT %>" Subtitle="" Tab="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN %>">
        <Content>

            <%-- If there are any tokens associated with that identity this will be populated --%>
            <asp:PlaceHolder ID="TokenPlaceholder" runat="server"></asp:PlaceHolder>

            <%-- Add new token --%>
            <ib:ConfigRow ID="ConfigRowToken" runat="server" Title="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN %>" SubTitle="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN_SUBTITLE %>">
                <Content>

                    <%-- New token name --%>
                    <ib:ConfigSubRow ID="ConfigSubRowNewToken" runat="server" Title="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN_DESC %>" SubTitle="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN_DESC_EXAMPLE %>">
                        <Content>

                            <div class="newToken-Container">
                                <asp:TextBox ID="NewTokenName" runat="server" Width="140px" />
                            </div>

                            <div class="right-Button">
                                <ib:Button runat="server" ID="ButtonNewToken" Color="Green" Height="45" Width="100" Text="<%$ Resources: Resource, CONFIG_IDENTITY_TOKEN_CREATE %>" OnClick="ButtonNewToken_OnClick"/>
                            </div>

                        </Content>
                    </ib:ConfigSubRow>

                </Content>
            </ib:ConfigRow>

        </Content>
    </ib:ConfigTab>


    <ib:ConfigAttributes runat="server" ID="AttributeTab" />

</asp:Content>
