<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeBehind="ConfigCSVValue.aspx.cs" Inherits="Panels_Computer_Assistants_Statistics_ConfigCSVValue" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>


<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-statistic.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabControl runat="server" ID="csvValueTab">
        <Content>

            <uc:ConfigRowControl runat="server" ID="ConfigRow">
                <Content>

                    <uc:ConfigSubRowControl runat="server" ID="Description" Title="<%$ Resources:Resource, CONFIG_DESCRIPTION %>">
                        <Content>
                            <asp:TextBox runat="server" ID="TextBoxDesc" Width="250px"/>
                        </Content>
                    </uc:ConfigSubRowControl>

                    <uc:ConfigSubRowControl runat="server" ID="SubRowColumnHead" Title="<%$ Resources:Resource, CONFIG_STATISTICS_COLUMN_HEAD %>">
                        <Content>
                            <asp:TextBox runat="server" ID="TextBoxColumnHead" Width="250px"/>
                        </Content>
                    </uc:ConfigSubRowControl>


                    

                    <div class="csvValueRuleDiv">
                        <div class="csvValueRuleLabel">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_STATISTICS_RULE %>"/>
                        </div>

                        <div class="csvValuePrgDiv"/>

                        <uc:PrgEditControl runat="server" ID="RulePrg"/>
                    </div>


                    <uc:ConfigSubRowControl runat="server" ID="SubRowHBPath" Title="<%$ Resources:Resource, PATH %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_PATH_DESC %>">
                        <Content>
                            <asp:TextBox runat="server" ID="TextBoxPath" Width="570px"/>
                        </Content>
                    </uc:ConfigSubRowControl>

                </Content>
            </uc:ConfigRowControl>

        </Content>
    </uc:ConfigTabControl>
</asp:Content>
