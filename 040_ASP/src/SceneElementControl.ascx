<%@ Control Language="C#" AutoEventWireup="true" CodeFile="SceneElementControl.ascx.cs" Inherits="Panels_Computer_Assistants_Scenes_SceneElementControl" %>
<%@ Register Src="~/UserControls/Map/MapControl.ascx" TagPrefix="uc" TagName="MapControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>

<script type="text/javascript">
    Sys.WebForms.PageRequestManager.getInstance().add_endRequest(function() {
        // re-bind your jQuery events here
        BindMainPanel<%= MainPanel.ClientID %>();
        bindIcon<%= MainPanel.ClientID %>();
        setOpenState<%= MainPanel.ClientID %>();
    });

    $(function() {
        BindMainPanel<%= MainPanel.ClientID %>();
        bindIcon<%= MainPanel.ClientID %>();
    });

    function BindMainPanel<%= MainPanel.ClientID %>() {
        $('#<%= MainPanel.ClientID %>').off();
        $('#<%= MainPanel.ClientID %>').stop();

        $('#<%= MainPanel.ClientID %>').on('click', function(e) {
            if ($(e.target).closest('#<%= ExtraControls.ClientID %>').length) return;
            var $panel = $(this);
            $panel.find('.HiddenFieldOpenStatusContainer input[type=hidden]').val($('#<%= ExtraControls.ClientID %>').css('visibility') === 'hidden' ? 'true' : 'false');
            if ($panel.hasClass('Relais')) {
                if ($panel.height() < 100)
                    OpenPanel<%= ExtraControls.ClientID %>($panel, "135");
                else {
                    ClosePanel<%= ExtraControls.ClientID %>($panel);
                }
            } else if ($panel.hasClass('Shutter')) {
                if ($panel.height() < 300)
                    OpenPanel<%= ExtraControls.ClientID %>($panel, "350");
                else {
                    ClosePanel<%= ExtraControls.ClientID %>($panel);
                }
            } else if ($panel.hasClass('Dimmer')){
                if ($panel.height() < 100)
                    OpenPanel<%= ExtraControls.ClientID %>($panel, "276");
                else {
                    ClosePanel<%= ExtraControls.ClientID %>($panel);
                }
            }
        });
    }

    function OpenPanel<%= ExtraControls.ClientID %>($panel, height) {
        $panel.animate({
            height: height,
        }, "fast", function() {
            $('#<%= ExtraControls.ClientID %>').css('visibility', 'visible');
        });
    }

    function ClosePanel<%= ExtraControls.ClientID %>($panel) {
        $('#<%= ExtraControls.ClientID %>').css('visibility', 'hidden');
        $panel.animate({
            height: "60"
        }, "fast", function() {
            //no function
        });
    }

    function bindIcon<%= MainPanel.ClientID %>() {
        $('#<%= MainPanel.ClientID %> > .sceneElementIcon').on('click', function(e) {
            $('#<%= MainPanel.ClientID %>').click();
            e.stopPropagation();
        });
    }

    function setOpenState<%= MainPanel.ClientID %>() {
        if ($('#<%= MainPanel.ClientID %>').find('.HiddenFieldOpenStatusContainer input[type=hidden]').val() === 'true' && $('#<%= ExtraControls.ClientID %>').css('visibility') === 'hidden') {
            $('#<%= MainPanel.ClientID %>').find('.HiddenFieldOpenStatusContainer input[type=hidden]').val('false');
            $('#<%= MainPanel.ClientID %>').click();

        }
    }
</script>


<asp:Panel ID="MainPanel" runat="server" Class="Main" CssClass="container ConfigScene-IconPanel noselect col-xs-3" style="width: 350px; height: 60px">

    <div class="HiddenFieldOpenStatusContainer">
        <asp:HiddenField ID="HiddenFieldIsControlOpen" runat="server" />
    </div>

    
    <div id="DivSmartIcon" runat="server" class="sceneElementIcon">
        <asp:UpdatePanel ID="IconUpdatePanel" runat="server" UpdateMode="Conditional">
            <ContentTemplate>
                <uc:MapControl ID="MapControl" runat="server" />
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    
    <div class="sceneElementTitle">
        <asp:Label ID="DescriptionLabel" runat="server" CssClass="labelClass" />
    </div>


    
    <div class="sceneElementDelete">
        <uc:Button ID="DeleteSceneElementButton" runat="server" Symbol="tmi-cancel" SymbolSize="16" Opaque="0" SymbolColor="red" Height="25" Width="25" OnClick="DeleteSceneElementButton_OnClick" />
    </div>


    <asp:Panel ID="ExtraControls" runat="server" CssClass="sceneElement-ExtraControls" BackColor="Transparent">

        
        <asp:Panel ID="ExtraDimmer" runat="server" style="margin-top: 0;">
            
            <asp:UpdatePanel ID="DimmerSliderUpdatePanel" runat="server" UpdateMode="Conditional">
                <ContentTemplate>
                    <asp:Panel ID="dimmerSliderPanel" runat="server" class="sceneElement-ExtraControls-dimmerSliders">
                        <div style="margin: 4px">
                            <asp:DropDownList ID="TreatAsColorType" runat="server" BackColor="Black" ForeColor="White" Width="294px" Height="40px" AutoPostBack="True" OnTextChanged="TreatAsColorType_OnTextChanged" />
                        </div>
                        <uc:Slider ID="DimmerValueSlider" runat="server" DisableProgressEvents="true" OnClick="DimmerValueSlider_OnChange" />
                        <uc:Slider ID="DimmerHueSlider" runat="server" Unit="" Type="Hue" DisableProgressEvents="true" MaxVal="360" OnClick="DimmerColorSlider_OnClick" />
                        <uc:Slider ID="DimmerSatSlider" runat="server" Type="Saturation" DisableProgressEvents="true" OnClick="DimmerColorSlider_OnClick" />
                        <uc:Slider ID="DimmerColorTemperatureSlider" runat="server" ProgressColor="FEE5B8" DisableProgressEvents="true" OnClick="DimmerColorTemperatureSlider_OnClick" />
                    </asp:Panel>
                </ContentTemplate>
            </asp:UpdatePanel>

        </asp:Panel>
        
        <asp:Panel ID="ExtraRelais" runat="server">
            <asp:UpdatePanel runat="server">
                <ContentTemplate>
                    <div class="sceneElement-ExtraControls-relais">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SCENE_RELAIS_STATUS %>" />
                        <uc:BoolControl ID="RelaisBool" runat="server" BoolValue="false" OnClick="RelaisBool_OnClick" />
                    </div>
                </ContentTemplate>
            </asp:UpdatePanel>
        </asp:Panel>

        
        <asp:Panel ID="ExtraShutter" runat="server">
            <asp:UpdatePanel runat="server">
                <ContentTemplate>

                    <div id="DivHeight" runat="server" class="sceneElement-ExtraControls-shutterSlider">
                        <uc:Slider ID="ShutterHeightSlider" runat="server" Alignment="topdown" MinVal="255" MaxVal="0" StepVal="-32" Width="50" Height="270" DisableProgressEvents="true" Tooltip="" OnClick="ShutterHeightSlider_OnClick" />
                    </div>

                    <div id="DivLamPos" runat="server" class="sceneElement-ExtraControls-shutterButtons">
                        <div class="sceneElement-ExtraControls-shutterButton">
                            <uc:Button Type="Press" ID="ShutterButtonLamPos100" runat="server" Symbol="tmi-line-horizontal" Tooltip="100%" OnClick="ShutterButtonLamPos100_OnClick" />
                        </div>
                        <div class="sceneElement-ExtraControls-shutterButton">
                            <uc:Button Type="Press" ID="ShutterButtonLamPos75" runat="server" Symbol="tmi-line-25-down" Tooltip="75%" OnClick="ShutterButtonLamPos75_OnClick" />
                        </div>
                        <div class="sceneElement-ExtraControls-shutterButton">
                            <uc:Button Type="Press" ID="ShutterButtonLamPos50" runat="server" Symbol="tmi-line-45-down" Tooltip="50%" OnClick="ShutterButtonLamPos50_OnClick" />
                        </div>
                        <div class="sceneElement-ExtraControls-shutterButton">
                            <uc:Button Type="Press" ID="ShutterButtonLamPos25" runat="server" Symbol="tmi-line-75-down" Tooltip="25%" OnClick="ShutterButtonLamPos25_OnClick" />
                        </div>
                        <div class="sceneElement-ExtraControls-shutterButton">
                            <uc:Button Type="Press" ID="ShutterButtonLamPos00" runat="server" Symbol="tmi-line-vertical" Tooltip="0%" OnClick="ShutterButtonLamPos00_OnClick" />
                        </div>
                    </div>

                </ContentTemplate>
            </asp:UpdatePanel>
        </asp:Panel>

    </asp:Panel>
</asp:Panel>
