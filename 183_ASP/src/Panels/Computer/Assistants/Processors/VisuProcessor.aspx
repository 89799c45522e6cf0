<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeBehind="VisuProcessor.aspx.cs" Inherits="Panels_Computer_Assistants_Processors_VisuProcessor" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/Panels/Computer/Assistants/IdentityManagement/RoundButtonControl.ascx" TagPrefix="uc" TagName="RoundButtonControl" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-processor.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">


<div id="DivInterval" class="Processor-Interval">
    <asp:HiddenField ID="IntervalValue" runat="server" />
</div>

<div class="Processor-IntervalRemaining">
    <asp:HiddenField ID="IntervalRemainingValue" runat="server" />
</div>

<asp:UpdatePanel runat="server">
    <ContentTemplate>
        <div class="Processor-ShouldUpdteValues">
            <asp:HiddenField ID="HiddenFieldShouldUpdatePar" runat="server" />
        </div>
    </ContentTemplate>
</asp:UpdatePanel>


<div class="TitleDivClass"></div>

<div class="container noselect" style="min-width: 640px;">

    <h3>
        <asp:Label ID="ProcessTitle" runat="server"></asp:Label>
    </h3>

    <div class="topSeperatorDiv"></div>

    <asp:UpdatePanel runat="server">
        <ContentTemplate>
            
            <asp:Panel runat="server" CssClass="parameterHolderDiv">
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par1Label" runat="server"></asp:Label>

                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter1Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>

                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par2Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter2Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par3Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter3Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par4Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter4Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par5Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter5Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par6Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter6Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par7Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter7Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par8Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter8Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>
                <div class="parameterDiv">
                    <div class="parameterLabelDiv">
                        <asp:Label ID="Par9Label" runat="server"></asp:Label>
                    </div>
                    <div class="valueDiv">
                        <asp:TextBox ID="TextBoxParamter9Value" runat="server" CssClass="TextBoxValue"></asp:TextBox>
                    </div>
                </div>


                
                <asp:Panel ID="ParamChangePanel" runat="server" class="SaveDeletePanel">
                    <uc:RoundButtonControl runat="server" Symbol="tmi-ok" SymbolColor="#00FF00" OnButtonWasClicked="OnButtonWasClicked" />
                    <uc:RoundButtonControl runat="server" Symbol="tmi-cancel" SymbolColor="#FF0000" OnButtonWasClicked="OnDiscardChangesClicked" />
                </asp:Panel>

            </asp:Panel>
        </ContentTemplate>
    </asp:UpdatePanel>

    <div>
        <asp:Image runat="server" ImageUrl="/Visi2/Theme/Symbols/Assistant/bracketGreen.png" CssClass="bracketDiv" />
    </div>

    
    <asp:Panel ID="ArrowPrevNow" runat="server" CssClass="Arrow1">
    </asp:Panel>


    
    <div id="OnlyLoading" class="OnlyLoading">
        <img id="Img1" runat="server" alt="" src="~/Theme/Symbols/loading_animated.gif" class="loadingImage" />
        <div class="CountDownLabelDiv">
            <asp:Label ID="CountDownLabel" runat="server" CssClass="CountDownLabelClass"></asp:Label>
        </div>

        
        <div id="prgExecuteDiv" class="prgClass repositionAtLoading">
            <uc:Button ID="ExecuteButton" runat="server" Color="Blue" TextColor="000000" Width="100" Height="30" Text="<%$ Resources:Resource, BUTTON_EXECUTE %>" OnClick="ExecuteButton_OnClick" />
        </div>

    </div>


    
    <asp:Panel ID="feedbackPanel" runat="server" CssClass="feedbackPanelClass">
        <asp:UpdatePanel ID="FeedBackUpdatePanel" runat="server" UpdateMode="Conditional">
            <ContentTemplate>
                <asp:Timer ID="TimerAutoPostBack" runat="server" Interval="5000" Enabled="true" OnTick="Timer_Tick"></asp:Timer>
                <asp:Image Width="80px" Height="80px" ID="FeedbackImage" runat="server" Visible="false" />
            </ContentTemplate>
        </asp:UpdatePanel>
    </asp:Panel>


    <div style="clear: both"></div>


    
    <div id="PrgDiv" class="prgDiv prgClass prgDivClass">
        <asp:Label runat="server" style="display: none" CssClass="prgHighlight" Text="<%$ Resources:Resource, CONFIG_PROCESSOR_EXECUTED %>"></asp:Label>

    </div>


    <div class="topRightButtons">
        <div class="topRghtBackButton">
            <uc:Button ID="BackButton" runat="server" Symbol="tmi-arrow-left" Width="45" Height="45" Tooltip="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="BackButton_OnClick" />
        </div>

        <asp:Panel ID="EditPanel" runat="server">
            <asp:Button ID="newEditButtonClick" runat="server" style="display: none" OnClick="ConfigButton_OnClick" />
            <div class="NewEditButton" onclick="document.getElementById('<%= newEditButtonClick.ClientID %>').click()"></div>
        </asp:Panel>
    </div>


    <div style="clear: both"></div>

    
    <asp:UpdatePanel runat="server">
        <ContentTemplate>
            <div id="lastRanDIv" class="lastRun">
                <asp:Label ID="LabelLastRun" runat="server" CssClass="lastrunclass" EnableViewState="false"></asp:Label>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>


    <div class="longDescDiv">
        <asp:Label ID="LabelLongDescrription" runat="server"></asp:Label>
    </div>
</div>
</asp:Content>
